// Stand-in for IWshRuntimeLibrary (Windows Script Host Object Model, ProgId "WScript.Shell"): WshShell.CreateShortcut
// and WshShortcut (TargetPath, Arguments, IconLocation, WindowStyle, Save), the members ModuleFTIR.vb calls.
// Save writes the shortcut as a desktop entry (freedesktop .desktop text) at the path given, whatever its extension;
// on Linux the backslashes of the Windows-style paths become slashes.
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;

namespace IWshRuntimeLibrary
{
    [ProgId("WScript.Shell")]
    public class WshShell
    {
        // Returns a new shortcut for the path; nothing is written until Save.
        public object CreateShortcut(string PathLink)
        {
            return new WshShortcut(PathLink);
        }
    }

    public class WshShortcut
    {
        internal WshShortcut(string fullName)
        {
            FullName = fullName;
        }

        public string FullName { get; }
        public string TargetPath { get; set; } = "";
        public string Arguments { get; set; } = "";
        public string IconLocation { get; set; } = "";
        public int WindowStyle { get; set; } = 1;   // 1 normal, 3 maximized, 7 minimized

        public void Save()
        {
            string path = FullName, target = (TargetPath + " " + Arguments).Trim(), icon = IconLocation;
            if (Path.DirectorySeparatorChar == '/')
            {
                path = path.Replace('\\', '/');
                target = target.Replace('\\', '/');
                icon = icon.Replace('\\', '/');
            }
            var text = new StringBuilder();
            text.Append("[Desktop Entry]\n");
            text.Append("Type=Application\n");
            text.Append("Name=").Append(Path.GetFileNameWithoutExtension(path)).Append('\n');
            text.Append("Exec=").Append(target).Append('\n');
            if (icon.Length > 0) text.Append("Icon=").Append(icon).Append('\n');
            text.Append("X-WindowStyle=").Append(WindowStyle).Append('\n');
            File.WriteAllText(path, text.ToString(), new UTF8Encoding(false));
        }
    }
}

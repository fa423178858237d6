' Drives an external console tool, handle32.exe in the application's Tools folder, by starting it
' with redirected standard input and output and typing a fixed script of command words, file names
' and answers into it. Most methods follow one path: start the tool, send a command that reads
' tempA.txt, answer its prompts, send SAV with tempB.txt, wait BackgroundCorrectionDelay
' milliseconds, then kill the process. The file names carry no folder, so the tool resolves them
' against its Tools working directory; callers must have tempA.txt there before a call and read
' tempB.txt from there afterwards. Each call starts its own process, and the only values the
' methods share are the delay and App_Path. The class also holds a shared OmniDriver wrapper and
' an MD5 hex helper.
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports System.IO
Imports System.Threading
Imports NationalInstruments
Imports NationalInstruments.UI
Imports ThorLabs.TLPM_32.Interop
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.Common
Imports System.IO.Ports
Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is Shared, one wrapper instance is created when the class is first used
    ''' and every Scan form uses that same instance.
    ''' </summary>
    Public Shared wrapper As New OmniDriver.NETWrapper

    ''' <summary>
    ''' Returns the MD5 digest of the string as 32 lowercase hex characters. The text is converted
    ''' with ASCII encoding, so any non-ASCII character is replaced before hashing, and two strings
    ''' that differ only in such characters produce the same hash.
    ''' </summary>
    Private Function getMD5Hash(ByVal strToHash As String) As String
        Dim md5Obj As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)
        ' ComputeHash returns a new 16-byte array, which replaces the input bytes in the same
        ' variable.
        bytesToHash = md5Obj.ComputeHash(bytesToHash)
        Dim strResult As String = ""
        For Each b As Byte In bytesToHash
            ' Format x2 pads each byte to two digits, so a byte of 10 becomes 0a rather than a.
            ' Without the padding the result would lose its fixed 32-character length.
            strResult += b.ToString("x2")
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Runs DIF on tempA.txt with the answer 1, then saves to tempB.txt. GETDIF2 and GETDIF4 send
    ''' the same script with 2 and 4 in that position.
    ''' </summary>
    Public Sub GETDIF()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        ' The tool path uses backslashes and the working directory uses forward slashes; Windows
        ' accepts both. The working directory is what makes the bare file names written below
        ' resolve inside Tools.
        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        ' UseShellExecute must be False for input and output redirection; if it is True, Start
        ' throws.
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        ' Start returns while the tool runs. The lines written below reach its input in order.
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        ' Each WriteLine is one answer, and the tool consumes the answers in sequence. The same
        ' file name is given as both of the first two answers.
        inputWriter.WriteLine("DIF")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine("1")

        ' WriteLine(vbCr) sends a carriage return followed by the line terminator. The tool
        ' therefore receives an extra line before the SAV command.
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        ' The tool gets a fixed time and is then killed whether or not it has finished.
        ' BackgroundCorrectionDelay must cover the command and the SAV step, or tempB.txt may be
        ' missing or incomplete.
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        ' Close releases the resources held by the Process object after the kill.
        p.Close()
    End Sub

    Public Sub GETDIF2()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("DIF")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        ' This answer is the only difference from GETDIF.
        inputWriter.WriteLine("2")

        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub
    Public Sub GETDIF4()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("DIF")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        ' This answer is the only difference from GETDIF and GETDIF2.
        inputWriter.WriteLine("4")

        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub
    ''' <summary>
    ''' Runs PSM with tempA.txt, PeakProfile.txt and the argument 0, then saves to tempB.txt.
    ''' PeakProfile.txt must also be present in the Tools folder.
    ''' </summary>
    Public Sub GETPSM()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput
        inputWriter.WriteLine("PSM")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("PeakProfile.txt")
        inputWriter.WriteLine("0")
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub
    ''' <summary>
    ''' Sends the PIC command with answers 2, 3, N and L but no SAV step, so this input writes no
    ''' tempB.txt. It waits a fixed 300 ms instead of BackgroundCorrectionDelay.
    ''' </summary>
    Public Sub GETFIT()
        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo

        p.Start()


        Dim stringrow As String
        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput
        inputWriter.WriteLine("PIC")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine("2")
        inputWriter.WriteLine("3")
        inputWriter.WriteLine("N")

        inputWriter.WriteLine("L")

        Thread.Sleep(300)
        ' ReadLine blocks until the tool prints a line or closes its output, so the 300 ms sleep
        ' does not limit how long this method takes.
        stringrow = p.StandardOutput.ReadLine
        ' HasExited is checked first because calling Kill on a process that has already ended
        ' raises an exception.
        If Not p.HasExited Then p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' Same pattern with the NOI command, which is given only the two file names before the empty
    ''' line and SAV.
    ''' </summary>
    Public Sub GETNOI()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("NOI")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' Runs ASH with tempA.txt, PeakProfilePro.txt and the arguments 0.0 and 10. It then sends two
    ''' empty lines before SAV.
    ''' </summary>
    Public Sub GETASH()
        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput
        inputWriter.WriteLine("ASH")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("PeakProfilePro.txt")
        inputWriter.WriteLine("0.0")
        inputWriter.WriteLine("10")

        inputWriter.WriteLine(vbCr)
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        Dim firstOutputLine As String
        ' This read waits until the tool has written a line, so the sleep starts only after output
        ' appears. If the tool keeps running without printing anything, the method waits
        ' indefinitely here.
        firstOutputLine = outputReader.ReadLine

        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' Runs LUC with PeakProfile.txt and the arguments 0.0 and 20, then saves to tempB.txt.
    ''' </summary>
    Public Sub GETLUC()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("LUC")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("PeakProfile.txt")
        inputWriter.WriteLine("0.0")
        inputWriter.WriteLine("20")

        inputWriter.WriteLine(vbCr)
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        Dim firstOutputLine As String

        ' As in GETASH, this blocking read must complete before the fixed delay and kill.
        firstOutputLine = outputReader.ReadLine

        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' The script matches GETLUC line for line except for the profile file name.
    ''' </summary>
    Public Sub GETLUC2()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("LUC")
        inputWriter.WriteLine("tempA.txt")
        ' This is the one answer that differs from GETLUC. PeakProfilePro.txt must exist in Tools
        ' for this variant.
        inputWriter.WriteLine("PeakProfilePro.txt")
        inputWriter.WriteLine("0.0")
        inputWriter.WriteLine("20")

        inputWriter.WriteLine(vbCr)
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        Dim firstOutputLine As String

        firstOutputLine = outputReader.ReadLine

        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' Runs ESM on tempA.txt with both file names, one empty line, then SAV.
    ''' </summary>
    Public Sub GETESM()
        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput
        inputWriter.WriteLine("ESM")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine(vbCr)
        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub


    ''' <summary>
    ''' Opens PIC with the same 2, 3, N answers as GETFIT but answers M instead of L. It then issues
    ''' FIT and a longer run of answers before saving to tempB.txt. Every answer is positional, so
    ''' inserting or removing one line changes the meaning of all that follow.
    ''' </summary>
    Public Sub GETPIC()
        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo

        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput
        inputWriter.WriteLine("PIC")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine("2")
        inputWriter.WriteLine("3")
        inputWriter.WriteLine("N")
        inputWriter.WriteLine("M")

        inputWriter.WriteLine(vbCr)
        ' FIT is sent inside the same session, after the PIC answers and an empty line. Its
        ' answers must start only after that empty line.
        inputWriter.WriteLine("FIT")
        inputWriter.WriteLine("Y")

        inputWriter.WriteLine("N")
        inputWriter.WriteLine("1")
        inputWriter.WriteLine("Y")
        inputWriter.WriteLine("L")
        ' Lowercase n and uppercase N are sent as two separate consecutive answers and must stay
        ' in this order.
        inputWriter.WriteLine("n")
        inputWriter.WriteLine("N")

        inputWriter.WriteLine("0")
        inputWriter.WriteLine("S")
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        ' The delay here must cover both the PIC and FIT stages plus SAV, because the kill follows
        ' it unconditionally.
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub

    ''' <summary>
    ''' Runs QBA on tempA.txt with 0.1, an empty line, Y and another empty line, then saves to
    ''' tempB.txt.
    ''' </summary>
    Public Sub GETQBA()

        Dim p As New Process
        Dim outputReader As IO.StreamReader
        Dim procStartInfo As New ProcessStartInfo
        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()
        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("QBA")
        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("tempA.txt")

        inputWriter.WriteLine("0.1")
        inputWriter.WriteLine(vbCr)
        inputWriter.WriteLine("Y")
        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub


    ''' <summary>
    ''' Although it is named GETCMD, this method sends the EDG command, reading tempA.txt with
    ''' BkgProfile.txt and the argument 60. It then saves to tempB.txt.
    ''' </summary>
    Public Sub GETCMD()

        Dim p As New Process

        Dim outputReader As IO.StreamReader

        Dim procStartInfo As New ProcessStartInfo

        procStartInfo.FileName = App_Path() & "\Tools\handle32.exe"
        procStartInfo.WorkingDirectory = App_Path() & "/Tools/"
        procStartInfo.RedirectStandardInput = True
        procStartInfo.RedirectStandardOutput = True
        procStartInfo.UseShellExecute = False
        procStartInfo.CreateNoWindow = True
        p.StartInfo = procStartInfo
        p.Start()

        outputReader = p.StandardOutput
        Dim inputWriter As IO.StreamWriter = p.StandardInput

        inputWriter.WriteLine("EDG")

        inputWriter.WriteLine("tempA.txt")
        inputWriter.WriteLine("BkgProfile.txt")
        inputWriter.WriteLine("60")
        inputWriter.WriteLine(vbCr)
        ' The Y answer comes after an empty line, matching the layout of GETQBA.
        inputWriter.WriteLine("Y")

        inputWriter.WriteLine(vbCr)

        inputWriter.WriteLine("SAV")
        inputWriter.WriteLine("tempB.txt")
        inputWriter.WriteLine(vbCr)

        ' This method uses the same shared delay as the other commands, so raising it to suit one
        ' command slows every method in this class.
        Thread.Sleep(BackgroundCorrectionDelay)
        p.Kill()
        p.Close()
    End Sub
End Class

''' <summary>
''' Holds the ToolStripStatusLabel that Module1.ChangeDataBase clears. The window itself is never
''' shown.
''' </summary>
Public Class MDIParent1

End Class

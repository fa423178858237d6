''' <summary>
''' Tip before an FTIR background scan. Nothing here shows it; FTIRScan closes it when a scan starts.
''' </summary>
Public Class TipFTIRBkg
    Inherits System.Windows.Forms.Form

End Class

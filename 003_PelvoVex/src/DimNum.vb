Namespace Global.Microsoft.VisualBasic

    ''' <summary>
    ''' Dimension numbers for UBound/LBound (Scan.17.vb writes VB.DimNum.FirstDimension); the
    ''' Microsoft.VisualBasic library has no such enum.
    ''' </summary>
    Public Enum DimNum
        FirstDimension = 1
    End Enum

End Namespace

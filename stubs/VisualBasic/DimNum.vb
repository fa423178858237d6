' Stand-in for the DimNum enum of Microsoft.VisualBasic that the program's code names
' (Scan.17.vb: UBound(..., VB.DimNum.FirstDimension)); the Microsoft.VisualBasic library here has none.
' Only the member the code uses. Compiled into the program by 003_PelvoVex/src/PelvoVex.vbproj.
Namespace Global.Microsoft.VisualBasic

    ''' <summary>
    ''' Dimension numbers for UBound/LBound.
    ''' </summary>
    Public Enum DimNum
        FirstDimension = 1
    End Enum

End Namespace

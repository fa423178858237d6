Option Strict Off
Option Explicit On

Namespace QuavaLiaDataSet2TableAdapters
    
    '''<summary>
    '''Fills the List2 table through ADODB.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class List2TableAdapter
        Inherits Global.PelvoVex.AdodbTableAdapter
        
        Public Overridable Function Fill(ByVal dataTable As QuavaLiaDataSet2.List2DataTable) As Integer
            Return Me.FillFromQuery("SELECT * FROM List2", dataTable)
        End Function
    End Class
End Namespace

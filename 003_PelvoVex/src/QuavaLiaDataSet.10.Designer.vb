Option Strict Off
Option Explicit On

Namespace QuavaLiaDataSetTableAdapters
    
    '''<summary>
    '''Fills the List1 table through ADODB.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class List1TableAdapter
        Inherits Global.PelvoVex.AdodbTableAdapter
        
        Public Overridable Function Fill(ByVal dataTable As QuavaLiaDataSet.List1DataTable) As Integer
            Return Me.FillFromQuery("SELECT * FROM List1", dataTable)
        End Function
    End Class
    
    '''<summary>
    '''Fills the RamanSpectras table through ADODB.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class RamanSpectrasTableAdapter
        Inherits Global.PelvoVex.AdodbTableAdapter
        
        Public Overridable Function Fill(ByVal dataTable As QuavaLiaDataSet.RamanSpectrasDataTable) As Integer
            Return Me.FillFromQuery("SELECT * FROM RamanSpectras", dataTable)
        End Function
    End Class
End Namespace

Option Strict Off
Option Explicit On

Namespace QuavaLiaDataSet2TableAdapters
    
    '''<summary>
    '''Fills the List2 table through ADODB (Mono has no OleDb provider).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class List2TableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private _connection As ADODB.Connection
        
        Private _clearBeforeFill As Boolean = true
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend ReadOnly Property Connection() As ADODB.Connection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New ADODB.Connection
                    Me._connection.ConnectionString = Global.PelvoVex.My.MySettings.Default.QuavaLiaDB1
                End If
                Return Me._connection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function Fill(ByVal dataTable As QuavaLiaDataSet2.List2DataTable) As Integer
            Return Global.PelvoVex.TableAdapterFill.FillFromRecordset(Me.Connection, "SELECT * FROM List2", dataTable, Me.ClearBeforeFill)
        End Function
    End Class
End Namespace

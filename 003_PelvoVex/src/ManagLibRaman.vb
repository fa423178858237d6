' Declares part of a Windows form whose controls include labels, text boxes, a group combo box, a
' panel, a button and five data grid columns. The form also carries public state: a numeric ID
' that starts at 0, an ADODB connection object created with each form instance, and a grid refresh
' flag that starts False. The constructor builds the controls, and Dispose releases the component
' container before the base form.
Imports System.Data.SqlClient
Imports NationalInstruments.UI
Imports NationalInstruments.UI.WindowsForms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ManagLibRaman
    Inherits System.Windows.Forms.Form

    Public DBID As Integer = 0
    ''' <summary>
    ''' The connection object exists as soon as the form is constructed, but nothing here opens it.
    ''' </summary>
    Public cn As New ADODB.Connection
    Public GridRefreshLock As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, so that the WithEvents control fields are set before any
    ''' code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit dispose (disposing True), not when
            ' called from the finalizer.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base dispose still runs if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents LabelTypefilter As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents LabelGroup As Label
    Friend WithEvents ComboBoxGroup As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBoxSpectrumType As TextBox
    Friend WithEvents TextBoxRamSize As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBoxFileRam As TextBox
    Friend WithEvents TextBoxFilePL As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Open As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Expr1 As DataGridViewTextBoxColumn
    Friend WithEvents Spectra2File As DataGridViewTextBoxColumn
    Friend WithEvents Type As DataGridViewTextBoxColumn
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBoxOwnerID As TextBox
End Class

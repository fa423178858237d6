' Adds one table adapter field to the partial Scan form.
Imports NationalInstruments.UI

Partial Public Class Scan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods handle this adapter's events with Handles clauses.
    ''' </summary>
    Public WithEvents List1TableAdapter As PelvoVex.QuavaLiaDataSetTableAdapters.List1TableAdapter

End Class

''' <summary>
''' Shown while a library search runs. The search code sets Label10 (AutoScan step) and
''' LabelEstimate (expected duration) and closes the window when the search ends.
''' </summary>
Public Class Searching

End Class

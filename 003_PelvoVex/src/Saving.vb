''' <summary>
''' Declares a public class with no members, fields, state or behavior.
''' </summary>
Public Class Saving

End Class

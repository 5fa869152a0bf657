''' <summary>
''' MDI parent; add menu Click handlers here with Handles clauses.
''' </summary>
Public Class Form1

End Class

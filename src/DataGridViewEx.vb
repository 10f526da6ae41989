''' <summary>The parameter grid of mainForm.</summary>
Public Class DataGridViewEx
    Inherits DataGridView
End Class

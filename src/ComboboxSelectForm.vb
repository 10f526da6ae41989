Public Class ComboboxSelectForm
    Inherits Form
    Public Sub New(ByVal cell As DataGridViewButtonCell, ByVal rowIndex As Integer)
    End Sub
End Class

Public Class SpecForm
    Inherits Form
    ' TODO(adj): placeholder
End Class

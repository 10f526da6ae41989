Public Class AdjPFBForm
    Inherits Form
    ' TODO(adj): placeholder
End Class

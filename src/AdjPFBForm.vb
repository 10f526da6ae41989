''' <summary>
''' PFB input adjustment: AdjCTForm's two steps (ZERO and SPAN) with its own texts and the step
''' codes 50 and 51.
''' </summary>
Public Class AdjPFBForm
    Inherits AdjCTForm

    Protected Overrides Function AdjustTexts() As String()
        Return {"PFB", "Set the feedback potentiometer to 0% (fully closed) and press OK.", "Set the feedback potentiometer to 100% (fully open) and press OK."}
    End Function

    Protected Overrides Function StepCodes() As Integer()
        Return {50, 51}
    End Function

End Class

''' <summary>Trace flags of the debug-only MessageOutPut calls (log only).</summary>
Module CommonModule
    Public Const PRGInf As Integer = 1
    Public Const ERRInf As Integer = 1
End Module

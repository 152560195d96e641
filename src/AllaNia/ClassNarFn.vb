Namespace allaNia
''' <summary>
''' Narration master calls for ClassNar. The voucher screens that hold one call nothing on it yet.
''' </summary>
Public Class ClassNarFn
End Class
End Namespace

''' <summary>
''' A window showing pasted text or RTF.
''' </summary>
Public Class Notes

End Class

''' <summary>
''' Global player details and per-test pass flags shared across forms.
''' </summary>
Module Module1
    Public Nome As String = "Anonimo"
    Public Cognome As String
    Public Maschio As Boolean
    Public anni As Integer
    Public Prova As Boolean
    Public done(3) As Boolean
End Module

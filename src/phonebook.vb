''' <summary>
''' The user's phonebook on the server. GetBook fills name() and number(), one element a contact,
''' from the service's GetPB answer (one contact a line, name and number split by a tab).
''' </summary>
Public Class phonebook
    Public user As String
    Public pass As String
    Public name() As String
    Public number() As String

    Public Sub GetBook()
        Dim Request As SMSbackend.Service1 = New SMSbackend.Service1
        Dim lines() As String = Request.GetPB(user, pass).Split(New Char() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ReDim name(UBound(lines))
        ReDim number(UBound(lines))
        For i As Integer = 0 To UBound(lines)
            Dim fields() As String = Split(lines(i), vbTab)
            name(i) = fields(0)
            number(i) = fields(1)
        Next
    End Sub
End Class

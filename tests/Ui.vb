''' <summary>
''' Drives the program's windows as a user does: logs in, clicks, and reads and closes message boxes.
''' </summary>
Module Ui

    ' Logs in through the login window; returns the Form2 that it opened, or Nothing when it stayed.
    Function LogIn(ByVal window As Form1, ByVal user As String, ByVal pass As String) As Form2
        Dim opened As Integer = Application.OpenForms.OfType(Of Form2)().Count()
        window.TextBox1.Text = user
        window.TextBox2.Text = pass
        window.Button1.PerformClick()
        If Application.OpenForms.OfType(Of Form2)().Count() = opened Then Return Nothing
        Return Application.OpenForms.OfType(Of Form2)().Last()
    End Function

    Function LogIn(ByVal user As String, ByVal pass As String) As Form2
        Dim window As New Form1
        window.Show()
        Return LogIn(window, user, pass)
    End Function

    ' Runs a click that shows a message box; returns the message and closes the box.
    Function Message(ByVal click As Action) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms
                                       If box.GetType().Name = "MessageBoxForm" Then
                                           text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                           box.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return text
    End Function
End Module

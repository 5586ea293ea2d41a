''' <summary>
''' Drives the program's windows as a user does: logs in, clicks, and reads and closes message boxes.
''' </summary>
Module Ui

    Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ' Runs a click; returns the window of type T that it opened, or Nothing when it opened none.
    Function Opened(Of T As Form)(ByVal click As Action) As T
        Dim before As Integer = Application.OpenForms.OfType(Of T)().Count()
        click()
        If Application.OpenForms.OfType(Of T)().Count() = before Then Return Nothing
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ' Logs in through the login window; returns the Form2 that it opened, or Nothing when it stayed.
    Function LogIn(ByVal window As Form1, ByVal user As String, ByVal pass As String) As Form2
        window.TextBox1.Text = user
        window.TextBox2.Text = pass
        Return Opened(Of Form2)(Sub() window.Button1.PerformClick())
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
                                           text = box.GetType().GetField("msgbox_text", Hidden).GetValue(box)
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

    ' Raises a control's event as a mouse click would, e.g. Raise(link, "OnLinkClicked", args).
    Sub Raise(ByVal control As Control, ByVal onEvent As String, ByVal e As EventArgs)
        control.GetType().GetMethod(onEvent, Hidden).Invoke(control, New Object() {e})
    End Sub

    ' The address that Form2's site link (LinkLabel1) opens.
    Function Link(ByVal main As Form2) As String
        Return GetType(Form2).GetField("link", Hidden).GetValue(main)
    End Function
End Module

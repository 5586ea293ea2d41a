''' <summary>
''' Tests Form1: a wrong login keeps it open with a message, a right one hides it and opens Form2
''' with the server's credits, type and verified flag, and "Remember me" saves the login for the
''' next Form1.
''' </summary>
Public Class LoginTests

    <Fact>
    Sub WrongLoginStaysAndRightLoginOpensForm2WithCredits()
        Dim window As New Form1
        window.Show()
        Assert.Equal("Wrong user name or password, please try again", Message(Sub() Assert.Null(LogIn(window, "bob", "wrong"))))
        Assert.True(window.Visible)

        Dim main As Form2 = LogIn(window, "bob", "bob123")
        Assert.False(window.Visible)
        Assert.True(main.Visible)
        Assert.Equal("You have 10 Credits Remaining", main.Label4.Text)
        Assert.Equal("S", main.CustType)
        Assert.True(main.Verified)
    End Sub

    <Fact>
    Sub RememberMeSavesTheLoginForTheNextLoginWindow()
        ' The key is deleted first so that what the next window reads comes only from this login;
        ' False means no error when the key is absent.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("fenlaVo", False)
        Dim window As New Form1
        window.Show()
        window.CheckBox1.Checked = True
        LogIn(window, "carol", "carol123")
        ' The saved password must not be the plain text.
        Assert.NotEqual("carol123", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("fenlaVo\Login").GetValue("Pass"))

        Dim nextStart As New Form1
        nextStart.Show()
        Assert.Equal("carol", nextStart.TextBox1.Text)
        Assert.Equal("carol123", nextStart.TextBox2.Text)
    End Sub
End Class

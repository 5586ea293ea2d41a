''' <summary>
''' Tests FormAddPB, opened either from the save link that Form2 shows after a send or from Button7.
''' Each answer is read from the message box it shows, by way of Ui.Message.
''' </summary>
Public Class FormAddPBTests

    <Fact>
    Sub SaveLinkOpensFormAddPBWithTheNumberUsed()
        Dim main As Form2 = LogIn("alice", "alice123")
        main.ComboBox1.Text = "+44 7700 900008"
        main.Button1.PerformClick()
        ' LinkLabel has no PerformClick, so the protected OnLinkClicked is raised with the label's
        ' first link.
        Dim dialog As FormAddPB = Opened(Of FormAddPB)(Sub() Raise(main.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.LinkLabel2.Links(0))))
        Assert.Equal("+447700900008", dialog.TextBox2.Text)
    End Sub

    <Fact>
    Sub AddContactChecksTheEntriesAndTheServersAnswer()
        Dim main As Form2 = LogIn("alice", "alice123")
        Dim dialog As FormAddPB = Opened(Of FormAddPB)(Sub() main.Button7.PerformClick())
        dialog.TextBox1.Text = "Fay"
        dialog.TextBox2.Text = "+44 (7700) 900-009"
        Assert.Equal("Added contact Fay with mobile number +447700900009" & vbCr & "You may add more contacts now", Message(Sub() dialog.Button1.PerformClick()))
        ' After a good add both boxes are cleared, ready for the next contact.
        Assert.Equal("", dialog.TextBox1.Text & dialog.TextBox2.Text)
        main.Button4.PerformClick()
        Assert.Contains("Fay <447700900009>", main.ComboBox1.Items.Cast(Of String)())

        dialog.TextBox2.Text = "+447700900009"
        Assert.Equal("You must enter a name", Message(Sub() dialog.Button1.PerformClick()))
        dialog.TextBox1.Text = "Gus"
        ' The letter O in place of zeros makes the dialog's own character check answer.
        dialog.TextBox2.Text = "+44 77OO 900"
        Assert.Equal("Phone number is invalid, only + and numbers are allowed", Message(Sub() dialog.Button1.PerformClick()))
        dialog.TextBox2.Text = "4477.5"
        ' A dot gets the general message, not the character check's.
        Assert.Equal("Please recheck your entries and try again.", Message(Sub() dialog.Button1.PerformClick()))

        ' Changing Password on the open dialog makes the server refuse the add with its login
        ' error.
        dialog.Password = "changed"
        dialog.TextBox2.Text = "447700900010"
        Assert.Equal("The server found problems in your login details. Please exit this application and login again.", Message(Sub() dialog.Button1.PerformClick()))
    End Sub
End Class

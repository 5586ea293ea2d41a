''' <summary>
''' Empty form; its constructor only builds the designer layout.
''' </summary>
Public Class FormPb
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region
End Class

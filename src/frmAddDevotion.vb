''' <summary>
''' Adds an online devotion: writes "&lt;name&gt;.dev" into the startup folder holding only its
''' address, which is how ShowOnlineDevotion reads it.
''' </summary>
Public Class frmAddDevotion

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If txtName.Text = "" Then
            lblMessage.Text = "Please enter a name for the devotion."
        ElseIf txtAddress.Text = "" Then
            lblMessage.Text = "Please enter the devotion's web address."
        Else
            File.WriteAllText(Path.Combine(Application.StartupPath, txtName.Text & ".dev"), txtAddress.Text)
            Me.Close()
        End If
    End Sub

End Class

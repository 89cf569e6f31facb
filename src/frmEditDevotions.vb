''' <summary>
''' Lists the online devotions (*.dev in the startup folder) and changes the address or the name
''' of the one chosen.
''' </summary>
Public Class frmEditDevotions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        FillList()

    End Sub

    Private Sub FillList()
        lstDevotions.Items.Clear()
        For Each sFile As String In Directory.GetFiles(Application.StartupPath, "*.dev")
            lstDevotions.Items.Add(Path.GetFileNameWithoutExtension(sFile))
        Next
    End Sub

    Private Function DevotionFile(ByVal sName As String) As String
        Return Path.Combine(Application.StartupPath, sName & ".dev")
    End Function

    Private Sub lstDevotions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDevotions.SelectedIndexChanged
        If lstDevotions.SelectedIndex < 0 Then Exit Sub
        txtName.Text = lstDevotions.SelectedItem
        txtAddress.Text = File.ReadAllText(DevotionFile(txtName.Text))
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If lstDevotions.SelectedIndex < 0 Then
            lblMessage.Text = "Please choose a devotion from the list."
        ElseIf txtName.Text = "" Then
            lblMessage.Text = "Please enter a name for the devotion."
        ElseIf txtAddress.Text = "" Then
            lblMessage.Text = "Please enter the devotion's web address."
        Else
            Dim sOldName As String = lstDevotions.SelectedItem
            File.WriteAllText(DevotionFile(sOldName), txtAddress.Text)
            If txtName.Text <> sOldName Then File.Move(DevotionFile(sOldName), DevotionFile(txtName.Text))
            FillList()
            lstDevotions.SelectedItem = txtName.Text
            lblMessage.Text = ""
        End If
    End Sub

End Class

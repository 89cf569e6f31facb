''' <summary>
''' Help > About: the program's name and version, and its licence.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Label2.Text = "Version " & Me.GetType().Assembly.GetName().Version.ToString()

    End Sub

End Class

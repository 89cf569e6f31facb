''' <summary>
''' Borderless window with the program's name, shown while the main window builds its home page
''' and tree.
''' </summary>
Public Class frmSplash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class

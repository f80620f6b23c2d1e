''' <summary>
''' Dialog form that shows the application's product version on load and hides itself when OK is
''' clicked.
''' </summary>
Public Class apropos

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub apropos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        NumVer.Text = "Version : " + Application.ProductVersion
    End Sub

    Private Sub BtnOk_Click(sender As System.Object, e As System.EventArgs) Handles BtnOk.Click
        ' Hide only makes the form invisible without disposing it, so the same instance can be
        ' shown again.
        Me.Hide()
    End Sub
End Class

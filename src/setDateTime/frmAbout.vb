Option Strict On
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblProductName.Text = My.Application.Info.ProductName
        ' Version text comes from the assembly, and the about-box test compares against that
        ' assembly version.
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub
End Class

Namespace ShopManager
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Label1.Text = .ProductName
            ' Version.ToString gives all four parts of the assembly version,
            ' major.minor.build.revision, after the label prefix.
            Label2.Text = "版本 " & .Version.ToString
        End With
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' GoMyHome checks the network first and shows a message instead of opening the page when
        ' none is available.
        PririNia.CL.GoMyHome()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
End Namespace

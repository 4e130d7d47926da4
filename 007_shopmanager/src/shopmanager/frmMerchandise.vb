' Saves merchandise details entered in this dialog. A new code that already exists needs the
' user's consent to replace it. The form is then read into a CMerchandise and saved, and the query
' form's grid is refreshed before the dialog closes.
Namespace ShopManager
Public Class frmMerchandise
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim Mers As New CMerchandise
            ' The duplicate check applies only to new records, because the query form makes
            ' MerCode read-only when editing.
            If Not MerCode.ReadOnly And Mers.PkExists(Trim(MerCode.Text)) Then
                If Not MsgBox("商品代码已存在，要用新的信息替换吗？", vbQuestion + vbYesNo) = vbYes Then Exit Sub
            End If
            If Mers.ReadForm(Me) Then
                If Mers.Save() Then
                    frmMerchandiseQuery.DoFind()
                    MsgBox("商品信息已成功保存")
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace

' Customer entry form: one button closes it, the other reads the fields into a CCustomer, saves
' it, refreshes the customer query results and closes.
Namespace ShopManager
Public Class frmCustomer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim Customer As New CCustomer
            ' An editable code field means a new entry, so an existing code needs the user's
            ' consent to overwrite; declining exits before anything is read or saved.
            If Not CusCode.ReadOnly And Customer.PkExists(Trim(CusCode.Text)) Then
                If Not MsgBox("顾客代码已存在，要用新的信息替换吗？", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then Exit Sub
            End If
            If Customer.ReadForm(Me) Then
                If Customer.Save() Then
                    frmCustomerQuery.DoFind()
                    MsgBox("顾客信息已成功保存")
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace

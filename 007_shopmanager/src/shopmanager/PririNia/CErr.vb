Option Strict On

Namespace ShopManager.PririNia
    Public Class CErr
        ''' <summary>
        ''' Shows a critical-style message box that apologises for an unknown error and gives
        ''' support contact details.
        ''' </summary>
        Public Shared Sub Unknow()
            MsgBox("对不起，系统产生未知错误，您可以与我们联系以解决此问题！" + vbCrLf + vbCrLf + _
                "电子信箱：service@shopsupport.example" + vbCrLf + vbCrLf + _
                "您还可以访问我们的网站(www.shopsupport.example)并给我们留言。", MsgBoxStyle.Critical)
        End Sub
    End Class
End Namespace

Option Strict On

Namespace ShopManager.PririNia
    Public Class CL
        ''' <summary>
        ''' The program's folder, always ending with a path separator.
        ''' </summary>
        Public Shared Function GetAppPath() As String
            Dim p As String = System.AppDomain.CurrentDomain.BaseDirectory
            If Not p.EndsWith(System.IO.Path.DirectorySeparatorChar) Then p &= System.IO.Path.DirectorySeparatorChar
            Return p
        End Function

        ''' <summary>
        ''' SHA-1 of the UTF-8 bytes of s, as 40 hex digits.
        ''' </summary>
        Public Shared Function GetSHA1(ByVal s As String) As String
            Using sha As New System.Security.Cryptography.SHA1Managed
                Dim sb As New System.Text.StringBuilder
                For Each b As Byte In sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(s))
                    sb.Append(b.ToString("x2"))
                Next
                Return sb.ToString
            End Using
        End Function

        ''' <summary>
        ''' Blanks the text boxes (and combo boxes and date pickers) of a reused form, also inside its group boxes and panels. ReadOnly is left to the caller.
        ''' </summary>
        Public Shared Sub FormClear(ByVal f As Control)
            For Each c As Control In f.Controls
                If TypeOf c Is TextBox Then
                    c.Text = ""
                ElseIf TypeOf c Is ComboBox Then
                    CType(c, ComboBox).SelectedIndex = -1
                    c.Text = ""
                ElseIf TypeOf c Is DateTimePicker Then
                    CType(c, DateTimePicker).Value = Now
                ElseIf c.HasChildren Then
                    FormClear(c)
                End If
            Next
        End Sub

        Public Shared Sub GoMyHome()
            If (My.Computer.Network.IsAvailable) Then
                Try
                    System.Diagnostics.Process.Start("http://www.shopvendor.example")
                Catch ex As System.ComponentModel.Win32Exception
                    ' Mono on Linux does not open a web address itself; the desktop's opener does, where there is one.
                    Try
                        System.Diagnostics.Process.Start("xdg-open", "http://www.shopvendor.example")
                    Catch ex2 As System.ComponentModel.Win32Exception
                        MsgBox("无法打开网页 http://www.shopvendor.example")
                    End Try
                End Try
            Else
                MsgBox("请检查您的电脑是否已正确连接到互联网")
            End If
        End Sub
    End Class
End Namespace

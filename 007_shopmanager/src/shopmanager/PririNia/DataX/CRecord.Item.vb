Option Strict On

Namespace ShopManager.PririNia.DataX
    Partial Public Class CRecord
        ''' <summary>
        ''' The same field as the default property Values.
        ''' </summary>
        Public Property Item(ByVal fieldName As String) As Object
            Get
                Return Me.Values(fieldName)
            End Get
            Set(ByVal Value As Object)
                Me.Values(fieldName) = Value
            End Set
        End Property
    End Class
End Namespace

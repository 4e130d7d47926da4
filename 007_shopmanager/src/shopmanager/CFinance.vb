Option Strict On
Imports System.Data.OleDb
Imports ShopManager.PririNia
Imports ShopManager.PririNia.DataX
Imports ShopManager.PririNia.DataX.DaoX

Namespace ShopManager
    ''' <summary>
    ''' Shared totals over the transaction tables. Each method runs one aggregate query through
    ''' MShop.Shop and turns any failure into 0.
    ''' </summary>
    Public Class CFinance
        Public Shared Function GetPurchaseAmount() As Decimal
            Try
                ' Purchase cost is the sum over rows of price times quantity; for example, rows
                ' (2.5, 4) and (10, 1) give 20.
                Dim sql As String = "Select Sum(PurPrice*PurNumber) From Purchase;"

                Return CDec(MShop.Shop.ExecuteScalar(sql))

            Catch ex As Exception
                ' On an empty table, Sum returns Null, which CDec cannot convert, so this catch
                ' also yields 0 when there are no rows.
                Return 0D
            End Try
        End Function

        Public Shared Function GetPayAmount() As Decimal
            Try
                Dim sql As String = "Select Sum(PayAmount) From Pay;"

                Return CDec(MShop.Shop.ExecuteScalar(sql))

            Catch ex As Exception
                Return 0D
            End Try
        End Function

        Public Shared Function GetSellAmount() As Decimal
            Try
                Dim sql As String = "Select Sum(SelPrice*SelNumber) From Sell;"

                Return CDec(MShop.Shop.ExecuteScalar(sql))

            Catch ex As Exception
                Return 0D
            End Try
        End Function

        Public Shared Function GetReceiptAmount() As Decimal
            Try
                Dim sql As String = "Select Sum(RecAmount) From Receipt;"

                Return CDec(MShop.Shop.ExecuteScalar(sql))

            Catch ex As Exception
                Return 0D
            End Try
        End Function

        ''' <summary>
        ''' Gain counts cash flows only: receipts minus payments, not sales minus purchases.
        ''' </summary>
        Public Shared Function GetGain() As Decimal
            Try
                Return GetReceiptAmount() - GetPayAmount()
            Catch ex As Exception
                Return 0D
            End Try
        End Function
    End Class
End Namespace

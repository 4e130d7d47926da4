' Represents one row of the Supplier table, keyed by the string SupCode and stored through
' MShop.Shop. Save refuses a blank code or name before the base save. The shared helpers read the
' Purchase and Pay tables to tell whether a supplier is referenced and how much is still owed.
' Each helper folds any failure into False or 0.
Option Strict On

Namespace ShopManager
Public Class CSupplier
    Inherits PririNia.DataX.DaoX.COledbRecord

    Public Sub New()
        MyBase.New()
        Me.myDbEngine = MShop.Shop
        Me.myTableName = "Supplier"
        Me.myPkName = "SupCode"
        Me.myPkType = PririNia.DataX.EPKType.StringType
    End Sub

    ''' <summary>
    ''' 保存该供应商信息至数据库
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function Save() As Boolean
        Me.CheckData()

        '供应商代码=String
        Dim v As Object = Me.Item("SupCode")
        ' Blank means Nothing or only spaces after Trim.
        If IsNothing(v) OrElse Trim(v.ToString) = "" Then
            Throw New Exception("请指定供应商代码")
        End If

        '供应商名称=String
        v = Me.Item("SupName")
        If IsNothing(v) OrElse Trim(v.ToString) = "" Then
            Throw New Exception("请指定供应商名称")
        End If

        Return MyBase.Save()
    End Function

    Public Overloads Shared Function Used(ByVal supCode As String) As Boolean
        Try
            Dim sql As String = "Select Top 1 SupCode From Purchase Where SupCode='" & Replace(supCode, "'", "''") & "';"
            If MShop.Shop.HasRows(sql) Then
                Return True
            End If
            ' The Pay table is queried only when no purchase references the supplier.
            sql = "Select Top 1 SupCode From Pay Where SupCode='" & Replace(supCode, "'", "''") & "';"
            Return MShop.Shop.HasRows(sql)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overloads Shared Function GetPurchasedAmount(ByVal supCode As String) As Decimal
        Try
            Dim sql As String = "Select Sum(PurPrice*PurNumber) From Purchase Where SupCode='" & Replace(supCode, "'", "''") & "';"
            ' For a supplier with no purchases the sum is null, and either the failed parse or the
            ' catch gives 0 rather than an error.
            Dim s As String = CStr(MShop.Shop.ExecuteScalar(sql))
            Dim d As Decimal
            If Decimal.TryParse(s, d) Then
                Return d
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Overloads Shared Function GetPaidAmount(ByVal supCode As String) As Decimal
        Try
            Dim sql As String = "Select Sum(PayAmount) From Pay Where SupCode='" & Replace(supCode, "'", "''") & "';"
            Dim s As String = CStr(MShop.Shop.ExecuteScalar(sql))
            Dim d As Decimal
            If Decimal.TryParse(s, d) Then
                Return d
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Overloads Shared Function GetPayableAmount(ByVal supCode As String) As Decimal
        ' Purchases worth 500 with 320 paid give 180 still payable; an overpayment shows as a
        ' negative amount.
        Return GetPurchasedAmount(supCode) - GetPaidAmount(supCode)
    End Function

End Class
End Namespace

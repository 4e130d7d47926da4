' Represents one row of the Merchandise table, keyed by the string MerCode and stored through the
' shared MShop.Shop engine. Save checks the required fields before handing off to the base record
' save. The shared helpers run queries against the Sell and Purchase tables and turn any failure
' into False or 0. GetStock combines two of those sums, so it relies on both helpers.
Option Strict On

Namespace ShopManager
Public Class CMerchandise
    Inherits PririNia.DataX.DaoX.COledbRecord

    Public Sub New()
        MyBase.New()
        Me.myDbEngine = MShop.Shop
        Me.myTableName = "Merchandise"
        Me.myPkName = "MerCode"
        Me.myPkType = PririNia.DataX.EPKType.StringType
    End Sub

    ''' <summary>
    ''' 保存该商品信息
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function Save() As Boolean

        Me.CheckData()

        'MerCode
        '代码=String
        Dim v As Object = Me.Item("MerCode")
        ' A code that is Nothing or only spaces stops the save with an exception before anything
        ' reaches the database.
        If IsNothing(v) OrElse Trim(v.ToString) = "" Then
            Throw New Exception("请指定商品代码")
        End If

        '商品名称=String
        v = Me.Item("MerName")
        If IsNothing(v) OrElse Trim(v.ToString) = "" Then
            Throw New Exception("请指定商品名称")
        End If

        '单价 =Decimal
        Dim d As Decimal
        v = Me.Item("MerPrice")
        ' A Nothing price makes TryParse fail, so an absent price is rejected in the same way as
        ' text like "abc"; "0" passes, while "-1" fails the second test.
        If Not Decimal.TryParse(CStr(v), d) Then
            Throw New Exception("单价应该是一个大于或等于0的数值")
        ElseIf d < 0 Then
            Throw New Exception("单价应该是一个大于或等于0的数值")
        End If

        Return MyBase.Save()
    End Function

    Public Overloads Shared Function Used(ByVal merCode As String) As Boolean
        ' Or does not short-circuit, so both tables are queried even when the first one already
        ' answers True.
        Return (Sold(merCode) Or Purchased(merCode))
    End Function

    Public Overloads Shared Function Sold(ByVal merCode As String) As Boolean
        Try
            Dim sql As String = "Select Top 1 MerCode From Sell Where MerCode='" & Replace(merCode, "'", "''") & "';"
            Return (MShop.Shop.HasRows(sql))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overloads Shared Function Purchased(ByVal merCode As String) As Boolean
        Try
            Dim sql As String = "Select Top 1 MerCode From Purchase Where MerCode='" & Replace(merCode, "'", "''") & "';"
            Return (MShop.Shop.HasRows(sql))
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overloads Shared Function GetPurchaseSum(ByVal MerCode As String) As Decimal
        Try
            Dim sql As String = "Select Sum(PurNumber) From Purchase Where MerCode='" & Replace(MerCode, "'", "''") & "';"
            ' A query error comes back as Nothing, which CDec turns into 0; any conversion that
            ' fails lands in the catch and also gives 0.
            Return CDec(MShop.Shop.ExecuteScalar(sql))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Overloads Shared Function GetSellSum(ByVal MerCode As String) As Decimal
        Try
            Dim sql As String = "Select Sum(SelNumber) From Sell Where MerCode='" & Replace(MerCode, "'", "''") & "';"
            Return CDec(MShop.Shop.ExecuteScalar(sql))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Overloads Shared Function GetStock(ByVal MerCode As String) As Decimal
        ' Purchases of 150 and sales of 40 give 110; the result goes negative if sales exceed
        ' purchases.
        Return GetPurchaseSum(MerCode) - GetSellSum(MerCode)
    End Function

End Class
End Namespace

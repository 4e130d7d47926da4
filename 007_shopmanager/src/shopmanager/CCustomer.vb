' Represents one customer row in the Customer table, keyed by the string column CusCode, and
' checks the code and name before saving through the base record. Shared helpers query the Sell
' and Receipt tables by customer code: one reports whether any row references the customer, two
' total the sales value and the receipts, and the receivable is their difference. Query errors
' give False or 0 instead of an exception.
Option Explicit On

Namespace ShopManager
	Public Class CCustomer
		Inherits PririNia.DataX.DaoX.COledbRecord

#Region "私有实现"
#End Region

#Region "构造模块"

		Public Sub New()
			MyBase.New()
			myDbEngine = MShop.Shop
			Me.myTableName = "Customer"
			Me.myPkName = "CusCode"
			Me.myPkType = PririNia.DataX.EPKType.StringType
		End Sub

#End Region

#Region "派生模块"

#Region "声明"
#End Region

#Region "方法"

#Region "公有方法"

		Public Overloads Function Save() As Boolean
			CheckData()
			Dim v As Object
			Dim b As Boolean
			v = Me("CusCode")
			' A value made only of spaces counts as missing, the same as Nothing.
			b = IsNothing(v) OrElse Trim(v.ToString) = ""
			If b Then
				Throw New Exception("请指定顾客代码")
			End If
			v = Me("CusName")
			b = IsNothing(v) OrElse Trim(v.ToString) = ""
			If b Then
				Throw New Exception("请指定顾客名称")
			End If
			Return MyBase.Save()
		End Function

#End Region

#End Region

#End Region

#Region "共享模块"

#Region "声明"
#End Region

#Region "方法"

#Region "公有方法"

		Public Shared Function Used(ByVal cusCode As String) As Boolean
			Try
				Dim sql As String
				' Single quotes are doubled so the code stays inside the SQL string literal.
				sql = "Select Top 1 cusCode From Sell Where CusCode='" & Replace(cusCode, "'", "''") & "';"
				If Shop.HasRows(sql) Then Return True
				sql = "Select Top 1 cusCode From Receipt Where CusCode='" & Replace(cusCode, "'", "''") & "';"
				Return Shop.HasRows(sql)
			Catch ex As Exception
				Return False
			End Try

		End Function

		Public Shared Function GetSoldAmount(ByVal cusCode As String) As Decimal
			Try
				Dim sql As String
				Dim amount As Decimal
				sql = "Select Sum(SelPrice*SelNumber) From Sell Where CusCode='" & Replace(cusCode, "'", "''") & "';"
				' Any result that does not parse as Decimal gives 0.
				If Decimal.TryParse(Shop.ExecuteScalar(sql), amount) Then Return amount
				Return 0
			Catch ex As Exception
				Return 0
			End Try

		End Function


		Public Shared Function GetReceiptedAmount(ByVal cusCode As String) As Decimal
			Try
				Dim sql As String
				Dim amount As Decimal
				sql = "Select Sum(RecAmount) From Receipt Where CusCode='" & Replace(cusCode, "'", "''") & "';"
				If Decimal.TryParse(Shop.ExecuteScalar(sql), amount) Then Return amount
				Return 0
			Catch ex As Exception
				Return 0
			End Try

		End Function

		Public Shared Function GetReceivableAmount(ByVal cusCode As String) As Decimal
			' Example: sales of 500 and receipts of 300 give 200; a failed query counts as 0.
			Return GetSoldAmount(cusCode) - GetReceiptedAmount(cusCode)
		End Function

#End Region

#End Region

#End Region

	End Class
End Namespace

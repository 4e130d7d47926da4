Option Strict On
Imports System.Data.OleDb
Imports ShopManager.PririNia
Imports ShopManager.PririNia.DataX
Imports ShopManager.PririNia.DataX.DaoX

Namespace ShopManager
    ''' <summary>
    ''' Employee row from the Employee table, keyed by the string EmpCode. After a successful Login,
    ''' its loaded values supply the EmpCode that Purchase, Sell, Receipt and Pay write into each
    ''' row they add.
    ''' </summary>
    Public Class CEmployee
        Inherits COledbRecord

        ''' <summary>
        ''' Sets the table, key name and key type that the inherited Load, PkExists and Delete use
        ''' to build their SQL.
        ''' </summary>
        Public Sub New()
            Me.myDbEngine = MShop.Shop
            Me.myTableName = "Employee"
            Me.myPkName = "EmpCode"
            Me.myPkType = EPKType.StringType
        End Sub

        ''' <summary>
        ''' Returns True only when the row loads and CL.GetSHA1 of empPwd equals the stored EmpPwd
        ''' under text (case-insensitive) comparison. Any exception becomes False rather than
        ''' reaching the caller.
        ''' </summary>
        Public Function Login(ByVal empCode As String, ByVal empPwd As String) As Boolean
            Try
                If (MyBase.Load(empCode)) Then
                    If StrComp(CL.GetSHA1(empPwd), CStr(Me.Values("EmpPwd")), CompareMethod.Text) = 0 Then
                        Return True
                    Else
                        ' Clearing the loaded values after a wrong password leaves the object
                        ' logged out, so later Values("EmpCode") reads give Nothing instead of the
                        ' rejected employee's code.
                        Me.valuesHash = Nothing
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Only the loaded field values are dropped; table, key name and key type stay set, so
        ''' Login can be called again on the same object.
        ''' </summary>
        Public Sub Logout()
            Me.valuesHash = Nothing
        End Sub

        ''' <summary>
        ''' Needs a prior successful Login, because EmpCode is read straight from valuesHash. The
        ''' old password is checked against the database, not the cached row. Validation failures
        ''' throw exceptions whose messages the caller can show; otherwise the result of the update
        ''' is returned.
        ''' </summary>
        Public Function SetPassword(ByVal oldPwd As String, ByVal newPwd As String, ByVal newPwd1 As String) As Boolean

            ' Doubling single quotes keeps the code inside the SQL string literal; for example
            ' O'Neil becomes O''Neil.
            Dim sql As String = "Select EmpPwd From Employee Where EmpCode='" & _
                Replace(Me.valuesHash("EmpCode").ToString, "'", "''") & "';"

            ' The variable is reused to hold the stored password value returned by the query.
            sql = MShop.Shop.ExecuteScalar(sql).ToString

            If StrComp(CL.GetSHA1(oldPwd), sql, CompareMethod.Text) <> 0 Then
                Throw New Exception("旧的密码输入错误")
            End If

            ' Uses the default binary comparison, so the two new entries must match exactly, case
            ' included.
            If StrComp(newPwd, newPwd1) <> 0 Then
                Throw New Exception("新的密码两次输入不一致")
            End If

            ' Stores the new password in the same CL.GetSHA1 form that Login compares against.
            sql = "Update Employee Set EmpPwd='" & CL.GetSHA1(newPwd) & "' Where EmpCode='" & Replace(Me.valuesHash("EmpCode").ToString, "'", "''") & "';"

            Return MShop.Shop.ExecuteNonQuery(sql)

        End Function

        ''' <summary>
        ''' Adds one Purchase row through a fresh record keyed by the numeric PurId. Unit price and
        ''' quantity are stored separately, and CFinance multiplies them. Any failure returns False.
        ''' </summary>
        Public Function Purchase(ByVal supCode As String, ByVal merCode As String, ByVal purPrice As Decimal, ByVal purNumber As Decimal) As Boolean
            Try
                Dim fld As New COledbRecord(MShop.Shop, "Purchase", "PurId", EPKType.NumberType)

                fld.Values("SupCode") = supCode
                fld.Values("MerCode") = merCode
                fld.Values("PurPrice") = purPrice
                fld.Values("PurNumber") = purNumber
                ' The timestamp is stored as Now converted to text in the current culture, not as
                ' a Date value.
                fld.Values("PurTime") = Now.ToString
                ' EmpCode comes from the logged-in record; before Login the Values getter returns
                ' Nothing here.
                fld.Values("EmpCode") = Me.Values("EmpCode")

                Return fld.Save

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Same pattern as Purchase, for the Sell table; CFinance sums SelPrice*SelNumber.
        ''' </summary>
        Public Function Sell(ByVal cusCode As String, ByVal merCode As String, ByVal selPrice As Decimal, ByVal selNumber As Decimal) As Boolean
            Try
                Dim fld As New COledbRecord(MShop.Shop, "Sell", "SelId", EPKType.NumberType)

                fld.Values("CusCode") = cusCode
                fld.Values("MerCode") = merCode
                fld.Values("SelPrice") = selPrice
                fld.Values("SelNumber") = selNumber
                fld.Values("SelTime") = Now.ToString
                fld.Values("EmpCode") = Me.Values("EmpCode")

                Return fld.Save

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Records money received from a customer; recDesc defaults to an empty string.
        ''' </summary>
        Public Function Receipt(ByVal cusCode As String, ByVal recAmount As Decimal, Optional ByVal recDesc As String = "") As Boolean
            Try
                Dim fld As New COledbRecord(MShop.Shop, "Receipt", "RecId", EPKType.NumberType)

                fld.Values("CusCode") = cusCode
                fld.Values("RecAmount") = recAmount
                fld.Values("RecDesc") = recDesc
                fld.Values("RecTime") = Now.ToString
                fld.Values("EmpCode") = Me.Values("EmpCode")

                Return fld.Save

            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Records money paid to a supplier; it is the counterpart of Receipt and is summed by
        ''' CFinance.GetPayAmount.
        ''' </summary>
        Public Function Pay(ByVal supCode As String, ByVal payAmount As Decimal, Optional ByVal payDesc As String = "") As Boolean
            Try
                Dim fld As New COledbRecord(MShop.Shop, "Pay", "PayId", EPKType.NumberType)

                fld.Values("SupCode") = supCode
                fld.Values("PayAmount") = payAmount
                fld.Values("PayDesc") = payDesc
                fld.Values("PayTime") = Now.ToString
                fld.Values("EmpCode") = Me.Values("EmpCode")

                Return fld.Save

            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class
End Namespace

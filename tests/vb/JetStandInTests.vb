Imports System.Globalization
Imports System.Threading
Imports ShopManager
Imports ShopManager.PririNia
Imports ShopManager.PririNia.DataX.DaoX

Namespace VbData

    ' The Jet SQL that the jobs rest on, run by the Jet stand-in (stubs/OleDb) through the program's engine, MShop.Shop.
    Public Class JetStandInTests
        Public Sub New()
            Fresh()
        End Sub

        <Fact>
        Public Sub DateRanges_AcrossAYearEnd_InTheCulturesOwnDates()
            Dim was As CultureInfo = Thread.CurrentThread.CurrentCulture
            Try
                For Each c In {"zh-CN", "en-US", ""}
                    Thread.CurrentThread.CurrentCulture = New CultureInfo(c)
                    Assert.True(MShop.Shop.ExecuteNonQuery("Delete From Pay;"))
                    For Each d In {New Date(2023, 12, 31, 23, 30, 0), New Date(2024, 1, 1, 12, 0, 0), New Date(2024, 1, 2)}
                        ' As CEmployee.Pay writes PayTime: the date as the culture writes it.
                        Dim r As New COledbRecord(MShop.Shop, "Pay", "PayId")
                        r("SupCode") = "000" : r("PayAmount") = 1D : r("PayDesc") = "" : r("PayTime") = d.ToString : r("EmpCode") = "001"
                        Assert.True(r.Save)
                    Next
                    Dim sql = "Select Top 100 PayTime From Pay Where " & CDateTime.GetAccessDateBetween("PayTime", New Date(2024, 1, 1), New Date(2023, 12, 31)) & ";"
                    Dim rows = MShop.Shop.ExecuteDataSet(sql).Tables(0).Rows
                    Assert.Equal({New Date(2023, 12, 31, 23, 30, 0), New Date(2024, 1, 1, 12, 0, 0)}, rows.Cast(Of DataRow).Select(Function(x) CDate(x(0))))
                Next
            Finally
                Thread.CurrentThread.CurrentCulture = was
            End Try
            ' Jet reads a 1- or 2-digit year as 2000-2029, and d/M/y where M/d/y can't be.
            Assert.Equal("2001-01-13", MShop.Shop.ExecuteScalar("Select Format(#13/1/1 #,""yyyy-mm-dd"") From Shop;"))
        End Sub

        <Fact>
        Public Sub Top_LimitsEachSelectToItsRows()
            For i = 1 To 101
                Assert.True(MShop.Shop.ExecuteNonQuery("Insert Into Merchandise(MerCode,MerName,MerPrice) Values('" & i & "','n',1);"))
            Next
            Renew("frmMerchandiseQuery")
            Dim q = My.Forms.frmMerchandiseQuery
            q.Show()
            Assert.Equal(100, q.DataGridView1.Rows.Count)
            q.Close()
            Assert.Equal(5, CInt(MShop.Shop.ExecuteScalar("Select Count(*) From (Select Top 5 MerCode From Merchandise);")))
        End Sub

        <Fact>
        Public Sub Sum_OverNoRowsIsNull_AndTheTotalsShowZero()
            Assert.IsType(Of DBNull)(MShop.Shop.ExecuteScalar("Select Sum(PayAmount) From Pay;"))
            Assert.Equal(0D, CFinance.GetGain)
            Assert.Equal(0D, CSupplier.GetPayableAmount("000"))
            Assert.Equal(0D, CMerchandise.GetStock("m1"))
        End Sub

        <Fact>
        Public Sub Parameters_AreBoundByPosition_AndAMissingOneFails()
            Dim r As New COledbRecord(MShop.Shop, "Merchandise", "MerCode", DataX.EPKType.StringType)
            r("MerPrice") = "2.5" : r("MerName") = "可乐" : r("MerCode") = "m1"
            Assert.True(r.Save)
            r("MerName") = "雪碧"
            Assert.True(r.Save)
            Dim m As New CMerchandise
            Assert.True(m.Load("M1"))
            Assert.Equal({"雪碧", "2.5"}, {m("MerName"), m("MerPrice").ToString})
            ' Not logged in, EmpCode has no value: Jet refuses the insert.
            MShop.Employee.Logout()
            Assert.False(MShop.Employee.Purchase("000", "m1", 1D, 1D))
            Assert.Equal(0D, CMerchandise.GetPurchaseSum("m1"))
        End Sub

        <Fact>
        Public Sub TheCSharpProgramsDialect_Runs()
            Dim shop = MShop.Shop
            Assert.True(shop.ExecuteNonQuery("create table NxZheKou (id autoincrement(1,1) primary key,name TEXT(50),ZK TEXT(50))"))
            Assert.True(shop.ExecuteNonQuery("Alter table NxZheKou add column Remark text(50);"))
            Assert.True(shop.ExecuteNonQuery("INSERT INTO NxZheKou (name,ZK,Remark) VALUES (""八折"",'0.8',""a"")"))
            Assert.True(shop.ExecuteNonQuery("INSERT INTO NxZheKou (name,ZK,Remark) VALUES ('x','1'," & "-" & "-5)"))
            Dim t = shop.ExecuteDataSet("select *,(ZK*10) as x from NxZheKou where Remark='A' and [name]=""八折"";").Tables(0)
            Assert.Equal({"1", "八折", "0.8", "a", "8"}, t.Rows(0).ItemArray.Select(Function(v) CStr(v)))
            Assert.Equal("5", shop.ExecuteScalar("Select Remark From NxZheKou Where id=2"))

            For Each d In {"#12/31/2023#", "#1/5/2024#", "#1/20/2024#"}
                Assert.True(shop.ExecuteNonQuery("Insert Into Purchase(SupCode,MerCode,PurPrice,PurNumber,PurTime,EmpCode) Values('000','m1',2,3," & d & ",'001')"))
            Next
            t = shop.ExecuteDataSet("SELECT Format(Purchase.PurTime,""yyyy-MM"") AS 月份, Sum(PurNumber) AS 数量之总计 FROM Merchandise RIGHT JOIN (Supplier RIGHT JOIN Purchase ON Supplier.SupCode=Purchase.SupCode) ON Merchandise.MerCode=Purchase.MerCode GROUP BY Format([Purchase.PurTime],""yyyy-MM"") HAVING Format([PurTime],""yyyy"")>=Format(#1/1/2024  #,""yyyy"");").Tables(0)
            Assert.Equal({"月份", "数量之总计"}, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Assert.Equal({"2024-01", "6"}, t.Rows(0).ItemArray.Select(Function(v) CStr(v)))
            Assert.Equal(1, t.Rows.Count)

            ' As Jet: one statement only, and no password token that Jet can't read.
            Assert.Null(shop.ExecuteScalar("Select 1 From Shop; Select 2 From Shop"))
            Assert.False(shop.ExecuteNonQuery("Alter   Database   password   <DB_PASSWORD>   null "))
        End Sub
    End Class
End Namespace

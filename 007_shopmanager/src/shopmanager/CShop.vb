' Opens the shop's Access database file from the application path, loads its Shop row with ShopId
' 1 into Info, and ends the whole application on Close.
Option Strict On

Imports ShopManager.PririNia.DataX
Imports ShopManager.PririNia.DataX.DaoX
Imports ShopManager.PririNia

Namespace ShopManager
Public Class CShop
    Inherits COledbEngine

    Public Sub New()
        MyBase.New(CL.GetAppPath & "ShopManager.mdb", "YOUR_DB_PASSWORD")
    End Sub

    Public Info As COledbRecord

    Public Overloads Function Open() As Boolean
        Me.Info = New COledbRecord(Me, "Shop", "ShopId", EPKType.NumberType)
        Return Me.Info.Load(CStr(1))
    End Function

    Public Sub [Close]()
        Application.Exit()
    End Sub


End Class
End Namespace

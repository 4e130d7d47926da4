Option Strict On
Imports System.Data.SqlClient

Namespace ShopManager.PririNia.DataX
    ''' <summary>
    ''' Base for database engines. It stores the connection string and leaves every query method to
    ''' subclasses, which CRecord and its subclasses call through IDbEngine.
    ''' </summary>
    Public MustInherit Class CDbEngine
        Implements IDbEngine

        Protected myCnnStr As String

        Public Property CnnStr() As String Implements IDbEngine.CnnStr
            Get
                Return Me.myCnnStr
            End Get
            Set(ByVal Value As String)
                Me.myCnnStr = Value
            End Set
        End Property

        ''' <summary>
        ''' The returned data set names its table t1 unless another name is passed.
        ''' </summary>
        Public MustOverride Function ExecuteDataSet(ByVal sql As String, Optional ByVal tableName As String = "t1") As DataSet Implements IDbEngine.ExecuteDataSet

        Public MustOverride Function ExecuteNonQuery(ByVal sql As String) As Boolean Implements IDbEngine.ExecuteNonQuery

        Public MustOverride Function ExecuteRecord(ByVal sql As String) As IRecord Implements IDbEngine.ExecuteRecord

        Public MustOverride Function ExecuteScalar(ByVal sql As String) As Object Implements IDbEngine.ExecuteScalar

        Public MustOverride Function HasRows(ByVal sql As String) As Boolean Implements IDbEngine.HasRows
    End Class
End Namespace

' Declares the data-access contracts. IDbEngine runs SQL text and returns a success flag, a single
' value, a data set, a row check or a record. IRecord ties one table row to an engine by table
' name and primary key. It can load, check, save and delete that row, and copy its fields to and
' from a form.
Namespace ShopManager.PririNia.DataX
''' <summary>
''' Kind of primary-key value a record uses. Values start at 1, so zero matches neither kind.
''' </summary>
Public Enum EPKType
    NumberType = 1
    StringType = 2
End Enum

Public Interface IRecord
    Property DbEngine() As IDbEngine
    Property TableName() As String
    Property PkName() As String
    Property PkType() As EPKType
    Sub Remove(ByVal fieldName As String)
    Function PkExists(ByVal pkValue As Object) As Boolean
    Function Load(ByVal pkValue As String) As Boolean
    Function Delete(ByVal pkValue As Object) As Boolean
    Function CheckData() As Boolean
    Function Save() As Boolean

    ' Winform Process
    Function WriteForm(ByVal frm As Object) As Boolean
    Function ReadForm(ByVal frm As Object) As Boolean
End Interface

Public Interface IDbEngine
    Function ExecuteNonQuery(ByVal sql As String) As Boolean
    Function ExecuteScalar(ByVal sql As String) As Object
    ''' <summary>
    ''' The table name given here is the DataMember that callers bind to, as the supplier query does
    ''' with t1.
    ''' </summary>
    Function ExecuteDataSet(ByVal sql As String, Optional ByVal tableName As String = "t1") As DataSet
    Function HasRows(ByVal sql As String) As Boolean
    Function ExecuteRecord(ByVal sql As String) As IRecord
    Property CnnStr() As String
End Interface

End Namespace

' Holds one table row as a Hashtable that maps field names to values, tied to an engine, a table
' name and a primary key field. Load fills the Hashtable from the row whose key matches. Save
' writes it back, with an Update when the key field is present and PkExists accepts its value, and
' an Insert otherwise. Unlike the engine helpers, both methods let database exceptions reach the
' caller.
Option Strict On

Imports System.Data.OleDb

Namespace ShopManager.PririNia.DataX.DaoX
''' <summary>
''' Note:Use it to store or reterieve one record for tables in a OleDb Database(MsAccess etc)
''' </summary>
''' <remarks></remarks>
Public Class COledbRecord
    Inherits CRecord

#Region "Constructors"

    Public Sub New()
        Me.myDbEngine = Nothing
        Me.myTableName = ""
        Me.myPkName = ""
        Me.myPkType = EPKType.NumberType
    End Sub

    Public Sub New(ByVal dbe As IDbEngine, ByVal tableName As String, ByVal pkName As String, Optional ByVal pkType As EPKType = EPKType.NumberType)
        Me.myDbEngine = dbe
        Me.myTableName = tableName
        Me.myPkName = pkName
        Me.myPkType = pkType
    End Sub

#End Region

#Region "Public Methods"

    Public Overrides Function Load(ByVal pkValue As String) As Boolean
        Dim b As Boolean = False
        ' Clearing first means a missed lookup leaves valuesHash as Nothing, and Save needs it to
        ' be set.
        Me.valuesHash = Nothing
        Using cnn As New OleDbConnection(Me.myDbEngine.CnnStr)
            cnn.Open()
            Dim cmd As OleDbCommand = cnn.CreateCommand
            cmd.CommandText = "Select Top 1 * From " & Me.myTableName & " Where " & Me.myPkName & "=@" & Me.myPkName & ";"
            ' The key value is bound as a parameter, while the table and key names are built into
            ' the SQL text.
            cmd.Parameters.AddWithValue("@" & Me.myPkName, pkValue)
            Using dtr As OleDbDataReader = cmd.ExecuteReader
                If dtr.Read Then
                    Dim j As Integer
                    Dim n As Integer = dtr.FieldCount - 1
                    Me.valuesHash = New Hashtable
                    For j = 0 To n
                        Me.valuesHash.Add(dtr.GetName(j), dtr(j))
                    Next
                    b = True
                End If
                dtr.Close()
            End Using
            cnn.Close()
        End Using
        Return b
    End Function

    Public Overrides Function Save() As Boolean
        Dim i As Integer = 0
        ' pns records the parameter names in placeholder order, because OLE DB binds by position;
        ' it has one slot per field.
        Dim pns(Me.valuesHash.Keys.Count - 1) As Object
        Dim j As Integer = 0
        Dim cmdText As String
        ' And evaluates both sides, so PkExists runs even when the key field is absent, and it
        ' then receives Nothing from the hashtable.
        If Me.valuesHash.ContainsKey(Me.myPkName) And Me.PkExists(Me.valuesHash(Me.PkName)) Then '检查pkname字段是否已经赋值？
            Dim sql As New Text.StringBuilder("Update " & myTableName & " Set ")
            i = 0
            For Each pn In Me.valuesHash.Keys
                If StrComp(pn.ToString, Me.myPkName, CompareMethod.Text) <> 0 Then
                    If i > 0 Then
                        sql.Append(",")
                    Else
                        i = 1
                    End If
                    sql.Append(pn.ToString & "=@" & pn.ToString)
                    pns(j) = pn
                    j += 1
                End If
            Next
            ' The key goes last to match its placeholder in Where. For example, {SupCode, SupName}
            ' on Supplier gives Update Supplier Set SupName=@SupName Where SupCode=@SupCode; with
            ' the parameters SupName and then SupCode.
            sql.Append(" Where " & Me.myPkName & "=@" & Me.myPkName & ";")
            pns(j) = Me.myPkName
            cmdText = sql.ToString
        Else
            Dim flds As New Text.StringBuilder
            Dim vals As New Text.StringBuilder
            i = 0
            For Each pn In Me.valuesHash.Keys
                If i > 0 Then
                    flds.Append(",")
                    vals.Append(",")
                Else
                    i = 1
                End If
                flds.Append(pn.ToString)
                vals.Append("@" & pn.ToString)
                pns(j) = pn
                j += 1
            Next
            ' Each field, the key included, becomes a column and a matching placeholder in the
            ' same order.
            cmdText = "Insert Into " & myTableName & "(" & flds.ToString & ") Values(" & vals.ToString & ");"
        End If
        Using cnn As New OleDbConnection(Me.myDbEngine.CnnStr)
            cnn.Open()
            Dim cmd As OleDbCommand = cnn.CreateCommand
            cmd.CommandText = cmdText
            For j = 0 To Me.valuesHash.Keys.Count - 1
                cmd.Parameters.AddWithValue("@" & pns(j).ToString, Me.valuesHash(pns(j)))
            Next
            cmd.ExecuteNonQuery()
            cnn.Close()
        End Using
        ' Returns True whenever ExecuteNonQuery does not throw, whether or not a row was affected.
        Return True
    End Function
#End Region

End Class
End Namespace

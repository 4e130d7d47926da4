' Wraps a password-protected Jet 4.0 database file behind simple query helpers. Each helper opens
' its own connection, runs one command and disposes of it, so no connection is shared between
' calls. Each helper also catches exceptions and reports failure as Nothing or False instead of
' throwing, so callers must check results: a query error and an empty result can look alike.
Option Strict On

Imports System.Data.OleDb

Namespace ShopManager.PririNia.DataX.DaoX
Public Class COledbEngine
    Inherits CDbEngine

    Public Sub New(ByVal dbFile As String, Optional ByVal dbPassword As String = "")
        ' Only the connection string is stored here; nothing is opened until a helper runs.
        myCnnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Persist Security Info=False;Jet OLEDB:Database Password=" & dbPassword & ";Data Source=" & dbFile
    End Sub

    Public Overrides Function ExecuteDataSet(ByVal sql As String, Optional ByVal tableName As String = "t1") As DataSet
        Try
            Dim dadp As New OleDb.OleDbDataAdapter(sql, myCnnStr)
            Dim ds As New DataSet
            dadp.Fill(ds, tableName)
            Return ds
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' As ExecuteDataSet, with values bound in order to the ? placeholders of sql.
    ''' </summary>
    Public Overloads Function ExecuteDataSet(ByVal sql As String, ByVal tableName As String, ByVal ParamArray values() As Object) As DataSet
        Try
            Dim cmd As New OleDbCommand(sql, New OleDbConnection(myCnnStr))
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            Dim ds As New DataSet
            ' The adapter opens and closes the command's connection itself during Fill.
            Dim dadp As New OleDbDataAdapter(cmd)
            dadp.Fill(ds, tableName)
            Return ds
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Overrides Function ExecuteRecord(ByVal sql As String) As IRecord
        Try
            Dim r As COledbRecord = Nothing
            Using cnn As New OleDbConnection(myCnnStr)
                cnn.Open()
                Dim cmd As OleDbCommand = cnn.CreateCommand
                cmd.CommandText = sql
                Using dtr As OleDbDataReader = cmd.ExecuteReader
                    ' Only the first row is copied, field by field under its column name; a query
                    ' with no row gives Nothing, the same as an error.
                    If dtr.Read Then
                        ' The parameterless constructor leaves the engine, table and key unset, so
                        ' this record only carries values.
                        r = New COledbRecord
                        Dim j As Integer
                        For j = 0 To dtr.FieldCount - 1
                            r(dtr.GetName(j)) = dtr(j)
                        Next
                    End If
                    dtr.Close()
                End Using
                cnn.Close()
            End Using
            Return r
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Overrides Function ExecuteNonQuery(ByVal sql As String) As Boolean
        Try
            Using cnn As New OleDbConnection(myCnnStr)
                cnn.Open()
                Dim cmd As OleDbCommand = cnn.CreateCommand
                cmd.CommandText = sql
                ' The affected row count is discarded: True means only that no exception occurred,
                ' even when no row changed.
                cmd.ExecuteNonQuery()
                cnn.Close()
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function ExecuteScalar(ByVal sql As String) As Object
        Try
            Dim v As Object = Nothing
            Using cnn As New OleDbConnection(myCnnStr)
                cnn.Open()
                Dim cmd As OleDbCommand = cnn.CreateCommand
                cmd.CommandText = sql
                ' Returns the first column of the first row; the callers in this program use it
                ' for Sum queries.
                v = cmd.ExecuteScalar
                cnn.Close()
            End Using
            Return v
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Overrides Function HasRows(ByVal sql As String) As Boolean
        Try
            Dim b As Boolean = False
            Using cnn As New OleDbConnection(myCnnStr)
                cnn.Open()
                Dim cmd As OleDbCommand = cnn.CreateCommand
                cmd.CommandText = sql
                Using dtr As OleDbDataReader = cmd.ExecuteReader
                    ' Returns True when the reader has any row; the rows themselves are never
                    ' read.
                    b = dtr.HasRows
                    dtr.Close()
                End Using
                cnn.Close()
            End Using
            Return b
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace

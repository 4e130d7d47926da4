' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which can't be had here: the reader hands on SQLite's rows
' with the .NET types Jet gives its column types (Long and AutoNumber are Int32, Yes/No Boolean, Currency Decimal, ...).
Option Strict On
Option Explicit On

Imports System.Collections
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly inner As SqliteDataReader
        Private ReadOnly closeWith As OleDbConnection

        Friend Sub New(ByVal inner As SqliteDataReader, ByVal closeWith As OleDbConnection)
            Me.inner = inner
            Me.closeWith = closeWith
        End Sub

        ''' <summary>
        ''' The .NET type of a declared column type: Jet's Long where SQLite reads Int64, and Date/Time; Nothing for the
        ''' rest, which SQLite reads as Jet does (TEXT, MEMO, DOUBLE, CURRENCY, BIT, YESNO, SMALLINT).
        ''' </summary>
        Friend Shared Function JetType(ByVal declared As String) As Type
            Dim u As String = If(declared, "").ToUpperInvariant()
            Dim p As Integer = u.IndexOfAny(New Char() {"("c, " "c})
            If p >= 0 Then u = u.Substring(0, p)
            Select Case u
                Case "INTEGER", "INT", "LONG", "COUNTER", "AUTOINCREMENT" : Return GetType(Integer)
                Case "DATETIME", "DATE", "TIME" : Return GetType(Date)
                Case Else : Return Nothing
            End Select
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Dim t As Type = JetType(inner.GetDataTypeName(ordinal))
            Return If(t, inner.GetFieldType(ordinal))
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Dim v As Object = inner.GetValue(ordinal)
            Dim t As Type = JetType(inner.GetDataTypeName(ordinal))
            If t Is Nothing OrElse TypeOf v Is DBNull OrElse v.GetType() Is t Then Return v
            Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = GetValue(i)
            Next
            Return n
        End Function

        ''' <summary>SQLite's schema, with Jet's types and no catalog name, so a command builder writes plain table names.</summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim st As DataTable = inner.GetSchemaTable()
            If st Is Nothing Then Return Nothing
            For Each col As DataColumn In st.Columns
                col.ReadOnly = False
            Next
            ' Rows of a join have no key of one table, and an outer join can leave any column empty.
            Dim tables As New Collections.Generic.HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each row As DataRow In st.Rows
                If TypeOf row("BaseTableName") Is String Then tables.Add(CStr(row("BaseTableName")))
            Next
            For Each row As DataRow In st.Rows
                Dim t As Type = JetType(If(TryCast(row("DataTypeName"), String), ""))
                If t IsNot Nothing Then row("DataType") = t
                For Each c As String In New String() {"BaseCatalogName", "BaseSchemaName"}
                    If st.Columns.Contains(c) Then row(c) = DBNull.Value
                Next
                If tables.Count > 1 Then
                    row("IsKey") = False
                    row("IsUnique") = False
                    row("AllowDBNull") = True
                End If
            Next
            Return st
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property VisibleFieldCount As Integer
            Get
                Return inner.VisibleFieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return inner.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            Return inner.Read()
        End Function

        Public Overrides Function NextResult() As Boolean
            Return inner.NextResult()
        End Function

        Public Overrides Sub Close()
            inner.Close()
            If closeWith IsNot Nothing Then closeWith.Close()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        ''' <summary>
        ''' The typed getters convert through Convert, so GetInt64 or GetDouble on an Int32 column
        ''' works here, whereas the real reader throws InvalidCastException when the getter does not
        ''' match the column's type.
        ''' </summary>
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            ' DBNull gives an empty string here through Convert.ToString, whereas the real reader
            ' throws InvalidCastException.
            Return Convert.ToString(GetValue(ordinal))
        End Function
    End Class
End Namespace

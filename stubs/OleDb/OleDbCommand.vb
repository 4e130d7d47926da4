' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which can't be had here: a command runs its Jet SQL,
' translated by JetSql, on SQLite. Parameters (@name or ?) are bound by position, as OLE DB binds them.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        Private ReadOnly params As New OleDbParameterCollection
        Private cnn As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            cnn = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        ''' <summary>
        ''' Defaults to False in this stub, where the real OleDbCommand reports True until it is
        ''' set.
        ''' </summary>
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return cnn
            End Get
            Set(ByVal value As OleDbConnection)
                cnn = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return cnn
            End Get
            Set(ByVal value As DbConnection)
                cnn = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return params
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return params
            End Get
        End Property

        ''' <summary>
        ''' The transaction is only stored here and the SQLite command never gets it, whereas the
        ''' real command runs inside its transaction.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        ''' <summary>
        ''' Does nothing in this stub, where the real Cancel asks the provider to stop a running
        ''' command.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Does nothing in this stub, where the real Prepare has the provider compile the command
        ''' and throws InvalidOperationException when the connection is not open.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter
        End Function

        ''' <summary>The SQLite command for this Jet SQL, with its parameters bound; Nothing when there is nothing to run.</summary>
        Private Function Translate() As SqliteCommand
            If cnn Is Nothing OrElse cnn.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            End If
            If String.IsNullOrWhiteSpace(CommandText) Then Throw New InvalidOperationException("Command text was not set for the command object.")
            Dim j As JetSql = JetSql.Translate(CommandText, AddressOf cnn.IsDateColumn)
            If j.Sql Is Nothing Then Return Nothing
            If params.Count < j.DateParams.Count Then Throw New InvalidOperationException("No value given for one or more required parameters.")
            Dim c As New SqliteCommand(j.Sql, cnn.Inner)
            For i As Integer = 0 To j.DateParams.Count - 1
                Dim v As Object = params(i).Value
                If v Is Nothing Then Throw New InvalidOperationException("Parameter " & params(i).ParameterName & " has no default value.")
                If TypeOf v Is Date Then
                    v = JetSql.IsoDate(CDate(v))
                ElseIf TypeOf v Is String AndAlso j.DateParams(i) Then
                    v = JetSql.CultureDate(CStr(v))
                ElseIf TypeOf v Is Decimal Then
                    v = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                ElseIf TypeOf v Is Boolean Then
                    v = If(CBool(v), 1, 0)
                End If
                c.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            Return c
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Dim c As SqliteCommand = Translate()
            If c Is Nothing Then Throw New InvalidOperationException("The statement returns no rows.")
            Return New OleDbDataReader(c.ExecuteReader(behavior And Not CommandBehavior.CloseConnection),
                If((behavior And CommandBehavior.CloseConnection) <> 0, cnn, Nothing))
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Dim c As SqliteCommand = Translate()
            If c Is Nothing Then Return 0
            Using c
                Return c.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The first column of the first row; Nothing when there is no row.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using r As OleDbDataReader = ExecuteReader()
                If r.Read() Then Return r.GetValue(0)
            End Using
            Return Nothing
        End Function
    End Class

    Public Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' DbType stays Object whatever Value holds, whereas the real parameter infers its type
        ''' from the value when none is set.
        ''' </summary>
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly list As New List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            list.Add(p)
            Return p
        End Function

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As OleDbParameter
            Get
                Return list(index)
            End Get
        End Property

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return list
            End Get
        End Property

        ''' <summary>
        ''' Nothing is added as it is here, where the real collection throws ArgumentNullException.
        ''' </summary>
        Public Overrides Function Add(ByVal value As Object) As Integer
            list.Add(CType(value, OleDbParameter))
            Return list.Count - 1
        End Function

        Public Overrides Sub AddRange(ByVal values As Array)
            For Each v As Object In values
                Add(v)
            Next
        End Sub

        Public Overrides Sub Clear()
            list.Clear()
        End Sub

        Public Overrides Function Contains(ByVal value As Object) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Function Contains(ByVal value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
            CType(list, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return list.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
            Return list(index)
        End Function

        ''' <summary>
        ''' A name that is not found gives IndexOf -1, so list(-1) throws
        ''' ArgumentOutOfRangeException here, where the real collection throws
        ''' IndexOutOfRangeException; RemoveAt and SetParameter by name do the same.
        ''' </summary>
        Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
            Return list(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(ByVal value As Object) As Integer
            Return list.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
            Return list.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
            list.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(ByVal value As Object)
            list.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(ByVal index As Integer)
            list.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(ByVal parameterName As String)
            list.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
            list(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
            list(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class
End Namespace

' Stand-in for System.Data.OleDb with the Jet/Access provider (Microsoft.JET.OLEDB.4.0), which Mono does not implement.
' The .mdb file named by "Data Source=" is opened (and created at the first Open) as a SQLite database through
' Mono.Data.Sqlite. The program's Jet SQL is translated here: DELETE * FROM, Counter Constraint ... PRIMARY KEY and
' ADD COLUMN ... Counter, table-qualified columns in UPDATE, positional ? parameters, case-insensitive text (VARCHAR
' columns get COLLATE NOCASE, NOCASE folds case like Jet), Year(). Only the members the program calls.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Public Property ConnectionString As String
        Friend Db As SqliteConnection
        Friend Readers As New List(Of OleDbDataReader)

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetYear))
            SqliteFunction.RegisterFunction(GetType(JetNoCase))
        End Sub
        Public Sub New()
        End Sub
        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ' Like OleDb: Open on an open connection throws. The file is the one System.IO opens for that name
        ' (under MONO_IOMAP, "\" separates folders).
        Public Sub Open()
            If Db IsNot Nothing Then Throw New InvalidOperationException("La connessione non è stata chiusa. Lo stato corrente della connessione è Open.")
            Dim file As String = ""
            For Each parte As String In ConnectionString.Split(";"c)
                Dim kv() As String = parte.Split(New Char() {"="c}, 2)
                If kv.Length = 2 AndAlso String.Equals(kv(0).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then file = kv(1).Trim()
            Next
            If Environment.GetEnvironmentVariable("MONO_IOMAP") <> "" Then file = file.Replace("\"c, "/"c)
            Dim csb As New SqliteConnectionStringBuilder()
            csb.DataSource = IO.Path.GetFullPath(file)
            csb.SyncMode = SynchronizationModes.Off
            Dim c As New SqliteConnection(csb.ToString())
            c.Open()
            Db = c
        End Sub

        ' Close does nothing on a closed connection; it closes the readers of this connection.
        Public Sub Close()
            For Each r As OleDbDataReader In Readers
                r.Close()
            Next
            Readers.Clear()
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)
        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub
        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub
        Public Sub New(cmdText As String, conn As OleDbConnection)
            CommandText = cmdText
            Connection = conn
        End Sub

        ' Jet SQL -> SQLite SQL.
        Friend Shared Function Traduci(sql As String) As String
            sql = Regex.Replace(sql, "^\s*DELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            If Regex.IsMatch(sql, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then
                sql = Regex.Replace(sql, "(\w+)\s+Counter\s+Constraint\s+\w+\s+PRIMARY\s+KEY", "$1 INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                sql = Regex.Replace(sql, "VARCHAR\s*\(\s*\d+\s*\)", "$0 COLLATE NOCASE ", RegexOptions.IgnoreCase)
                ' A Counter column added later: the rows get their row number, and new rows get it from a trigger.
                sql = Regex.Replace(sql, "^\s*ALTER\s+TABLE\s+(\w+)\s+ADD\s+COLUMN\s+(\w+)\s+Counter\s*$", "ALTER TABLE $1 ADD COLUMN $2 INTEGER; UPDATE $1 SET $2 = rowid; CREATE TRIGGER $1_$2 AFTER INSERT ON $1 BEGIN UPDATE $1 SET $2 = NEW.rowid WHERE rowid = NEW.rowid; END", RegexOptions.IgnoreCase)
            ElseIf Regex.IsMatch(sql, "^\s*UPDATE\b", RegexOptions.IgnoreCase) Then
                ' SQLite rejects "SET Tabella.Colonna = ?": drop the table qualifier (one table only, WHERE included).
                sql = Regex.Replace(sql, "\b[A-Za-z_]\w*\.(?=[A-Za-z_]\w*\s*[=<>])", "")
            End If
            Return sql
        End Function

        Private Function Esegui(lettura As Boolean) As OleDbDataReader
            If Connection Is Nothing OrElse Connection.Db Is Nothing Then Throw New InvalidOperationException("ExecuteReader richiede una connessione aperta e disponibile. Lo stato corrente della connessione è Closed.")
            Dim sql As String = Traduci(CommandText)
            Using sc As New SqliteCommand(sql, Connection.Db)
                ' ? are bound by position, whatever name AddWithValue got; a missing value fails like Jet.
                Dim segnaposti As Integer = Regex.Replace(sql, "'[^']*'", "").Split("?"c).Length - 1
                For i As Integer = 0 To segnaposti - 1
                    If i >= Parameters.Count OrElse Parameters(i).Value Is Nothing Then Throw New InvalidOperationException("Nessun valore specificato per uno o più parametri necessari.")
                    Dim v As Object = Parameters(i).Value
                    sc.Parameters.Add(New SqliteParameter() With {.Value = If(TypeOf v Is DBNull OrElse TypeOf v Is String, v, CStr(v))})
                Next
                Dim r As New OleDbDataReader()
                If lettura AndAlso Regex.IsMatch(sql, "^\s*SELECT\b", RegexOptions.IgnoreCase) Then
                    ' The rows are read at once, so several readers may stay open on one connection.
                    Using dr As SqliteDataReader = sc.ExecuteReader()
                        For i As Integer = 0 To dr.FieldCount - 1
                            r.Nomi.Add(dr.GetName(i))
                            If Not r.Indice.ContainsKey(dr.GetName(i)) Then r.Indice.Add(dr.GetName(i), i)
                        Next
                        While dr.Read()
                            Dim riga(dr.FieldCount - 1) As Object
                            For i As Integer = 0 To dr.FieldCount - 1
                                riga(i) = dr.GetValue(i)
                                If TypeOf riga(i) Is Long Then riga(i) = CInt(riga(i))
                            Next
                            r.Righe.Add(riga)
                        End While
                    End Using
                Else
                    r.RecordsAffected = sc.ExecuteNonQuery()
                End If
                Connection.Readers.Add(r)
                Return r
            End Using
        End Function

        ' Runs SELECT and also UPDATE/INSERT/DELETE/CREATE (the program uses it for all of them).
        Public Function ExecuteReader() As OleDbDataReader
            Return Esegui(True)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Dim r As OleDbDataReader = Esegui(False)
            r.Close()
            Return r.RecordsAffected
        End Function

        Public Function ExecuteScalar() As Object
            Dim r As OleDbDataReader = Esegui(True)
            ExecuteScalar = If(r.Read() AndAlso r.FieldCount > 0, r(0), Nothing)
            r.Close()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Implements IDisposable
        Friend Nomi As New List(Of String)
        Friend Indice As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Friend Righe As New List(Of Object())
        Private pos As Integer = -1
        Private chiuso As Boolean
        Public Property RecordsAffected As Integer = -1

        Public Function Read() As Boolean
            If chiuso Then Throw New InvalidOperationException("Tentativo non valido di chiamare Read quando il lettore è chiuso.")
            If pos < Righe.Count Then pos += 1
            Return pos < Righe.Count
        End Function

        Public Sub Close()
            chiuso = True
        End Sub

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return chiuso
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return Nomi.Count
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return Righe.Count > 0
            End Get
        End Property

        Public Function GetName(i As Integer) As String
            Return Nomi(i)
        End Function

        Public Function GetOrdinal(name As String) As Integer
            If Not Indice.ContainsKey(name) Then Throw New IndexOutOfRangeException(name)
            Return Indice(name)
        End Function

        Public Function GetValue(i As Integer) As Object
            If chiuso Then Throw New InvalidOperationException("Tentativo non valido di leggere quando il lettore è chiuso.")
            If pos < 0 OrElse pos >= Righe.Count Then Throw New InvalidOperationException("Non esistono dati per la riga/colonna.")
            Return Righe(pos)(i)
        End Function

        Public Function GetString(i As Integer) As String
            Return CType(GetValue(i), String)
        End Function

        Public Function IsDBNull(i As Integer) As Boolean
            Return TypeOf GetValue(i) Is DBNull
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return GetValue(i)
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ' Only declared by the program (ModuloVariabili.vb).
    Public Class OleDbDataAdapter
    End Class

    Public Class OleDbCommandBuilder
    End Class

    ' Jet's Year() on a date held as text; the year comes back as text, as the program compares it with a text value.
    <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If TypeOf args(0) Is DBNull Then Return DBNull.Value
            Return CStr(Year(CDate(args(0))))
        End Function
    End Class

    ' Jet compares text without regard to case, accented letters included.
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class JetNoCase
        Inherits SqliteFunction
        Public Overrides Function Compare(param1 As String, param2 As String) As Integer
            Return String.Compare(param1, param2, StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

End Namespace

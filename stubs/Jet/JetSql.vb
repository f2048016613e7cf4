' Part of the stand-in for the Jet OLE DB provider: turns the Jet SQL that the program sends into
' SQLite SQL, and gives SQLite the Jet functions its queries call (Year, Month, Format).
' Dates are stored as text "yyyy-MM-dd HH:mm:ss" (Mono.Data.Sqlite's own ISO8601 form), which
' reads back as DateTime in DATETIME columns and sorts and compares as dates.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Friend Module JetSql
    Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"
    Private ReadOnly US As CultureInfo = CultureInfo.GetCultureInfo("en-US")
    Private Const IC As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

    ''' <summary>The file behind "Data Source": |DataDirectory| is the exe folder; \ becomes /.</summary>
    Function FilePath(dataSource As String) As String
        Dim dir As String = If(TryCast(AppDomain.CurrentDomain.GetData("DataDirectory"), String), AppDomain.CurrentDomain.BaseDirectory)
        Return dataSource.Replace("|DataDirectory|", dir.TrimEnd("/"c, "\"c)).Replace("\", "/")
    End Function

    Function Translate(sql As String, conn As SqliteConnection) As String
        ' Literals are set aside first, so that the rewrites below never touch their text.
        Dim literals As New List(Of String)
        Dim code As String = Regex.Replace(sql, "'(?:[^']|'')*'|""(?:[^""]|"""")*""|#[^#\r\n]*#",
            Function(m)
                literals.Add(Literal(m.Value))
                Return ChrW(1) & (literals.Count - 1) & ChrW(1)
            End Function).Trim().TrimEnd(";"c)
        Dim m1 As Match

        ' DELETE * FROM t, DELETE a, b FROM t
        code = Regex.Replace(code, "^DELETE\s+.*?\bFROM\b", "DELETE FROM", IC)
        ' SELECT TOP n ... becomes ... LIMIT n
        m1 = Regex.Match(code, "^SELECT\s+(DISTINCT\s+)?TOP\s+(\d+)\s+", IC)
        If m1.Success Then code = "SELECT " & m1.Groups(1).Value & code.Substring(m1.Length) & " LIMIT " & m1.Groups(2).Value
        ' UPDATE t SET t.a = t.b: SQLite takes no table name before the columns of an UPDATE
        m1 = Regex.Match(code, "^UPDATE\s+\[?(\w+)", IC)
        If m1.Success Then code = Regex.Replace(code, "\[?\b" & m1.Groups(1).Value & "\]?\.", "", IC)
        ' FROM(t)
        code = Regex.Replace(code, "\bFROM\s*\((\w+)\)", "FROM $1", IC)

        If Regex.IsMatch(code, "^(CREATE\s+TABLE|ALTER\s+TABLE\s+\S+\s+ADD)\b", IC) Then
            ' An added auto-number column numbers the rows already there, as Jet does.
            m1 = Regex.Match(code, "^ALTER\s+TABLE\s+(\S+)\s+ADD\s+(?:COLUMN\s+)?(\S+)\s+(COUNTER|\w+\s+IDENTITY)", IC)
            If m1.Success Then code &= "; UPDATE " & m1.Groups(1).Value & " SET " & m1.Groups(2).Value & " = rowid"
            ' A COUNTER that is the table's key never hands out a number again after a delete, as in Jet
            m1 = Regex.Match(code, ",\s*CONSTRAINT\s+\[?\w+\]?\s+PRIMARY\s+KEY\s*\(\s*(\w+)\s*\)", IC)
            If m1.Success AndAlso Regex.IsMatch(code, "\b" & m1.Groups(1).Value & "\s+COUNTER\b", IC) Then
                code = Regex.Replace(code.Remove(m1.Index, m1.Length), "\b" & m1.Groups(1).Value & "\s+COUNTER\b", m1.Groups(1).Value & " INTEGER PRIMARY KEY AUTOINCREMENT", IC)
            End If
            ' COUNTER: an INTEGER primary key numbers new rows by itself
            code = Regex.Replace(code, "\b(COUNTER|\w+\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)(\s+NOT\s+NULL)?)", "INTEGER", IC)
            ' Jet compares text without regard to case
            code = Regex.Replace(code, "\b(N?VARCHAR\s*\(\s*\d+\s*\)|N?CHAR\s*\(\s*\d+\s*\)|TEXT|MEMO)(?=\s*(,|\)|DEFAULT|$))", "$1 COLLATE NOCASE", IC)
        End If

        ' ALTER COLUMN: SQLite keeps any value in any column, so only the declared type changes.
        m1 = Regex.Match(code, "^ALTER\s+TABLE\s+(\S+)\s+ALTER\s+COLUMN\s+(\S+)\s+(.+)$", IC)
        If m1.Success Then
            AlterColumn(conn, m1.Groups(1).Value, m1.Groups(2).Value, m1.Groups(3).Value)
            code = "SELECT 0"
        End If

        ' Jet drops a saved query with DROP TABLE
        m1 = Regex.Match(code, "^DROP\s+TABLE\s+(\S+)$", IC)
        If m1.Success AndAlso IsView(conn, m1.Groups(1).Value) Then code = "DROP VIEW " & m1.Groups(1).Value

        ' Index and key names belong to a table in Jet, to the whole file in SQLite. A key made
        ' with the table cannot be dropped; DROP CONSTRAINT drops only keys added later.
        code = Regex.Replace(code, "^CREATE\s+(UNIQUE\s+)?INDEX\s+(\w+)\s+ON\s+(\w+)\s*(\(.*\))(\s+WITH\s+PRIMARY)?$", "CREATE $1INDEX [$3_$2] ON $3 $4", IC)
        code = Regex.Replace(code, "^DROP\s+INDEX\s+(\w+)\s+ON\s+(\w+)$", "DROP INDEX IF EXISTS [$2_$1]", IC)
        code = Regex.Replace(code, "^ALTER\s+TABLE\s+(\w+)\s+DROP\s+CONSTRAINT\s+(\w+)$", "DROP INDEX IF EXISTS [$1_$2]", IC)

        Return Regex.Replace(code, ChrW(1) & "(\d+)" & ChrW(1), Function(m) literals(CInt(m.Groups(1).Value)))
    End Function

    ' 'text' and "text" become 'text'; #date# and quoted dates (m/d/yyyy [time]) become the stored date form.
    Private Function Literal(s As String) As String
        Dim body As String = s.Substring(1, s.Length - 2)
        Dim d As DateTime
        If s(0) = "#"c Then
            If Not DateTime.TryParse(body, US, DateTimeStyles.None, d) Then d = DateTime.Parse(body, CultureInfo.CurrentCulture)
            Return "'" & d.ToString(DateFormat, CultureInfo.InvariantCulture) & "'"
        End If
        body = body.Replace(s(0) & s(0), s(0))
        If Regex.IsMatch(body, "^\d{1,2}[/.-]\d{1,2}[/.-]\d{4}( \d{1,2}:\d\d(:\d\d)?( ?[AP]M)?)?$", IC) AndAlso
           (DateTime.TryParse(body, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse DateTime.TryParse(body, US, DateTimeStyles.None, d)) Then
            body = d.ToString(DateFormat, CultureInfo.InvariantCulture)
        End If
        Return "'" & body.Replace("'", "''") & "'"
    End Function

    Private Function IsView(conn As SqliteConnection, name As String) As Boolean
        Using cmd As New SqliteCommand("SELECT count(*) FROM sqlite_master WHERE type = 'view' AND name = @n COLLATE NOCASE", conn)
            cmd.Parameters.AddWithValue("@n", name.Trim("["c, "]"c))
            Return CLng(cmd.ExecuteScalar()) > 0
        End Using
    End Function

    ' Rewrites the column's type in the table's stored CREATE TABLE (SQLite's documented way for
    ' schema changes that leave the stored rows as they are).
    Private Sub AlterColumn(conn As SqliteConnection, table As String, column As String, type As String)
        Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @t COLLATE NOCASE", conn)
            cmd.Parameters.AddWithValue("@t", table)
            Dim ddl As String = CStr(cmd.ExecuteScalar())
            If Regex.IsMatch(type, "CHAR|TEXT|MEMO", IC) Then type &= " COLLATE NOCASE"
            ddl = Regex.Replace(ddl, "(?<=[(,]\s*\[?" & column & "\]?\s+)[^,]+?(?=\s*,|\s*\)$)", type, IC)
            cmd.CommandText = "PRAGMA schema_version"
            Dim version As Long = CLng(cmd.ExecuteScalar())
            cmd.CommandText = "PRAGMA writable_schema = ON; UPDATE sqlite_master SET sql = @sql WHERE type = 'table' AND name = @t COLLATE NOCASE; PRAGMA schema_version = " & (version + 1) & "; PRAGMA writable_schema = OFF"
            cmd.Parameters.AddWithValue("@sql", ddl)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function ToDate(value As Object) As DateTime
        Return DateTime.Parse(CStr(value), CultureInfo.InvariantCulture)
    End Function

    Sub RegisterFunctions()
        SqliteFunction.RegisterFunction(GetType(YearFunction))
        SqliteFunction.RegisterFunction(GetType(MonthFunction))
        SqliteFunction.RegisterFunction(GetType(FormatFunction))
    End Sub

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class YearFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return If(IsDBNull(args(0)), DBNull.Value, CObj(ToDate(args(0)).Year))
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Public Class MonthFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Return If(IsDBNull(args(0)), DBNull.Value, CObj(ToDate(args(0)).Month))
        End Function
    End Class

    ' Format(value, 'mmm'), Format(value, 'mm/dd/yyyy'), Format(number, '0.00'): VBA date codes
    ' (m month, n minute) are turned into .NET ones.
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Public Class FormatFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(args As Object()) As Object
            Dim d As DateTime
            Dim fmt As String = CStr(args(1))
            If IsDBNull(args(0)) Then Return DBNull.Value
            If TypeOf args(0) Is String AndAlso DateTime.TryParse(CStr(args(0)), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                Return d.ToString(fmt.Replace("m", "M").Replace("n", "m").Replace("h", "H"), CultureInfo.CurrentCulture)
            End If
            If IsNumeric(args(0)) Then Return CDbl(args(0)).ToString(fmt, CultureInfo.CurrentCulture)
            Return CStr(args(0))
        End Function
    End Class
End Module

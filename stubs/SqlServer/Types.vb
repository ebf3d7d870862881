' SQL Server types and conversions, and the T-SQL functions registered in SQLite.
Imports System.Collections.Concurrent

''' <summary>
''' Any Long comes back for int, smallint, tinyint and bigint alike, with no range check, where SQL
''' Server raises an arithmetic overflow error for a value outside the target type.
''' </summary>
Public Enum K
    Unknown
    Str
    Int
    Big
    Bit
    Dec
    Flt
    Dt
End Enum

Public Class SqlType
    Public Kind As K, Name As String, Len As Integer = -1, Prec As Integer = 18, Scale As Integer = 0
End Class

Public Class SqlErr
    Inherits Exception
    Public Number As Integer
    Sub New(n As Integer, msg As String)
        MyBase.New(msg)
        Number = n
    End Sub
End Class

Public Module Types
    Public Const DF = "yyyy-MM-dd HH:mm:ss.fff"
    Public ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    ReadOnly DfRx As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d\.\d{3}$")
    ReadOnly TypeCache As New ConcurrentDictionary(Of String, SqlType)
    ReadOnly Base As New DateTime(1900, 1, 1)

    Function Nul(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ' "decimal(18,2)" -> kind Dec, precision 18, scale 2; unknown names give kind Unknown.
    Function ParseType(t As String) As SqlType
        Return TypeCache.GetOrAdd(If(t, ""), Function(s)
            Dim r As New SqlType, m = Regex.Match(s.Trim().ToLowerInvariant(), "^(\w+)\s*(?:\(\s*(\w+)\s*(?:,\s*(\d+)\s*)?\))?")
            r.Name = m.Groups(1).Value
            Select Case r.Name
                Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier", "xml"
                    r.Kind = K.Str
                    If IsNumeric(m.Groups(2).Value) Then r.Len = CInt(m.Groups(2).Value)
                Case "int", "smallint", "tinyint", "integer" : r.Kind = K.Int
                Case "bigint" : r.Kind = K.Big
                Case "bit" : r.Kind = K.Bit
                Case "decimal", "numeric"
                    r.Kind = K.Dec
                    If IsNumeric(m.Groups(2).Value) Then r.Prec = Math.Min(38, CInt(m.Groups(2).Value))
                    If m.Groups(3).Success Then r.Scale = CInt(m.Groups(3).Value)
                Case "money", "smallmoney" : r.Kind = K.Dec : r.Prec = 19 : r.Scale = 4
                Case "float", "real", "double" : r.Kind = K.Flt
                Case "datetime", "date", "smalldatetime", "datetime2", "datetimeoffset" : r.Kind = K.Dt
            End Select
            Return r
        End Function)
    End Function

    ' A value as SQLite should hold it (Long, Double, String, byte() or DBNull).
    Function BindVal(v As Object) As Object
        If Nul(v) Then Return DBNull.Value
        If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return CDbl(v)
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DF, Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Byte Then Return CLng(v)
        If TypeOf v Is TimeSpan OrElse TypeOf v Is Guid Then Return v.ToString()
        Return v
    End Function

    Function ToStr(v As Object) As String
        If TypeOf v Is String Then Return CStr(v)
        If TypeOf v Is Double Then Return CDbl(v).ToString(Inv)
        If TypeOf v Is Byte() Then Return "0x" & Convert.ToHexString(CType(v, Byte()))
        If TypeOf v Is DateTime Then Return CDate(v).ToString(DF, Inv)
        Return Convert.ToString(v, Inv)
    End Function

    Function Fail(v As Object, t As SqlType) As SqlErr
        If t.Kind = K.Dt Then Return New SqlErr(241, "Conversion failed when converting date and/or time from character string.")
        If t.Kind = K.Dec OrElse t.Kind = K.Flt Then Return New SqlErr(8114, "Error converting data type nvarchar to " & t.Name & ".")
        Return New SqlErr(245, "Conversion failed when converting the nvarchar value '" & ToStr(v) & "' to data type " & t.Name & ".")
    End Function

    ' Converts a value to a declared type as SQL Server would; the result is ready to bind in SQLite.
    Function ToSql(t As SqlType, v As Object, Optional style As Object = Nothing) As Object
        v = BindVal(v)
        If Nul(v) Then Return DBNull.Value
        Dim s = TryCast(v, String), d As Double
        Select Case t.Kind
            Case K.Str
                Dim r = ToStr(v)
                If s IsNot Nothing AndAlso (DfRx.IsMatch(s) OrElse (Not Nul(style) AndAlso TryDate(s, Nothing))) Then r = FmtStyle(ToDate(s), If(Nul(style), 0, CInt(style)))
                ' A type given without a length, as in CAST(x AS varchar), is not cut here, where
                ' SQL Server cuts it to 30 characters.
                If t.Len > 0 AndAlso r.Length > t.Len Then r = r.Substring(0, t.Len)
                Return r
            Case K.Int, K.Big
                If s Is Nothing Then Return CLng(Math.Truncate(CDbl(v)))
                s = s.Trim()
                If s = "" Then Return 0L
                Dim l As Long
                If Long.TryParse(s, NumberStyles.AllowLeadingSign, Inv, l) Then Return l
                Throw Fail(v, t)
            Case K.Bit
                If s Is Nothing Then Return If(CDbl(v) <> 0, 1L, 0L)
                s = s.Trim().ToLowerInvariant()
                If s = "true" Then Return 1L
                If s = "false" OrElse s = "" Then Return 0L
                If Double.TryParse(s, NumberStyles.Float, Inv, d) Then Return If(d <> 0, 1L, 0L)
                Throw Fail(v, t)
            Case K.Dec, K.Flt
                If s Is Nothing Then
                    d = CDbl(v)
                ElseIf s.Trim() = "" AndAlso t.Kind = K.Flt Then
                    d = 0
                ElseIf Not Double.TryParse(s, NumberStyles.Float Or If(t.Name.EndsWith("money"), NumberStyles.AllowThousands, NumberStyles.None), Inv, d) Then
                    Throw Fail(v, t)
                End If
                ' Rounds to the scale but never checks the precision, so a value too large for
                ' decimal(4,2) is returned where SQL Server raises an arithmetic overflow error;
                ' the result is also a Double, not an exact decimal.
                Return If(t.Kind = K.Dec, CDbl(Math.Round(CDec(d), t.Scale, MidpointRounding.AwayFromZero)), d)
            Case K.Dt
                Dim x = ToDate(v)
                Return If(t.Name = "date", x.Date, x).ToString(DF, Inv)
        End Select
        Return v
    End Function

    Function TryDate(s As String, ByRef d As DateTime) As Boolean
        s = s.Trim()
        Return DateTime.TryParseExact(s, DF, Inv, DateTimeStyles.None, d) OrElse
            DateTime.TryParseExact(s, {"yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.fff"}, Inv, DateTimeStyles.None, d) OrElse
            (s.Length >= 6 AndAlso Not IsNumeric(s) AndAlso DateTime.TryParse(s, Inv, DateTimeStyles.AllowWhiteSpaces, d))
    End Function

    Function ToDate(v As Object) As DateTime
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is Long OrElse TypeOf v Is Double OrElse TypeOf v Is Integer Then Return Base.AddDays(CDbl(v))
        Dim s = ToStr(v), d As DateTime
        If s.Trim() = "" Then Return Base
        If TryDate(s, d) Then Return d
        Throw Fail(v, ParseType("datetime"))
    End Function

    ReadOnly Styles As New Dictionary(Of Integer, String) From {{101, "MM/dd/yyyy"}, {103, "dd/MM/yyyy"}, {106, "dd MMM yyyy"}, {107, "MMM dd, yyyy"},
        {108, "HH:mm:ss"}, {110, "MM-dd-yyyy"}, {111, "yyyy/MM/dd"}, {112, "yyyyMMdd"}, {120, "yyyy-MM-dd HH:mm:ss"}, {121, DF}, {23, "yyyy-MM-dd"}}

    ' CONVERT(varchar, date, style); style 0 is SQL Server's default "Dec 15 2026  1:05PM".
    Function FmtStyle(d As DateTime, style As Integer) As String
        If Styles.ContainsKey(style) Then Return d.ToString(Styles(style), Inv)
        ' An unknown style number falls back to style 0 here, where SQL Server rejects the CONVERT
        ' with an error about an invalid style.
        Return d.ToString("MMM ", Inv) & d.Day.ToString().PadLeft(2) & d.ToString(" yyyy ", Inv) & d.ToString("h:mmtt", Inv).PadLeft(7)
    End Function

    ''' <summary>
    ''' The weekday part (dw) is not listed, so DATEADD or DATEDIFF with it raises error 155 here,
    ''' though SQL Server accepts it.
    ''' </summary>
    ReadOnly Parts As String() = {"yy year yyyy", "qq quarter q", "mm month m", "dy dayofyear y", "dd day d", "wk week ww", "hh hour", "mi minute n", "ss second s", "ms millisecond"}

    Function Part(p As Object) As String
        Dim x = ToStr(p).Trim().ToLowerInvariant(), r = Parts.FirstOrDefault(Function(z) z.Split(" "c).Contains(x))
        If r Is Nothing Then Throw New SqlErr(155, "'" & x & "' is not a recognized datepart option.")
        Return r.Substring(0, 2)
    End Function

    Function DateAdd(p As String, n As Double, d As DateTime) As DateTime
        Dim k = CInt(Math.Truncate(n))
        Select Case p
            Case "yy" : Return d.AddYears(k)
            Case "qq" : Return d.AddMonths(3 * k)
            Case "mm" : Return d.AddMonths(k)
            Case "wk" : Return d.AddDays(7 * k)
            Case "hh" : Return d.AddHours(k)
            Case "mi" : Return d.AddMinutes(k)
            Case "ss" : Return d.AddSeconds(k)
            Case "ms" : Return d.AddMilliseconds(k)
            Case Else : Return d.AddDays(k)
        End Select
    End Function

    Function DateDiff(p As String, a As DateTime, b As DateTime) As Long
        Select Case p
            Case "yy" : Return b.Year - a.Year
            Case "qq" : Return (b.Year * 4 + (b.Month - 1) \ 3) - (a.Year * 4 + (a.Month - 1) \ 3)
            Case "mm" : Return (b.Year * 12 + b.Month) - (a.Year * 12 + a.Month)
            Case "wk" : Return (b.Date.AddDays(-CInt(b.DayOfWeek)) - a.Date.AddDays(-CInt(a.DayOfWeek))).Days \ 7
            Case "hh" : Return b.Ticks \ TimeSpan.TicksPerHour - a.Ticks \ TimeSpan.TicksPerHour
            Case "mi" : Return b.Ticks \ TimeSpan.TicksPerMinute - a.Ticks \ TimeSpan.TicksPerMinute
            Case "ss" : Return b.Ticks \ TimeSpan.TicksPerSecond - a.Ticks \ TimeSpan.TicksPerSecond
            Case "ms" : Return b.Ticks \ TimeSpan.TicksPerMillisecond - a.Ticks \ TimeSpan.TicksPerMillisecond
            Case Else : Return (b.Date - a.Date).Days
        End Select
    End Function

    ' Registers the functions that the rewritten T-SQL calls.
    Sub Register(c As SqliteConnection)
        Dim F = Sub(n As String, fn As Func(Of Object(), Object), det As Boolean) c.CreateFunction(Of Object)(n, fn, det)
        F("getdate", Function(a) DateTime.Now.ToString(DF, Inv), False)
        F("__cv", Function(a) ToSql(ParseType(CStr(a(0))), a(1), If(a.Length > 2, a(2), Nothing)), True)
        F("len", Function(a) If(Nul(a(0)), Nothing, CObj(CLng(ToStr(a(0)).TrimEnd(" "c).Length))), True)
        F("concat", Function(a) String.Concat(a.Select(Function(x) If(Nul(x), "", ToStr(x)))), True)
        F("charindex", Function(a)
                           If Nul(a(0)) OrElse Nul(a(1)) Then Return Nothing
                           Dim st = If(a.Length > 2 AndAlso Not Nul(a(2)), Math.Max(1, CInt(a(2))), 1), s = ToStr(a(1))
                           If st > s.Length Then Return 0L
                           Return CLng(s.IndexOf(ToStr(a(0)), st - 1, StringComparison.OrdinalIgnoreCase) + 1)
                       End Function, True)
        ' A negative length gives an empty string here, where SQL Server's LEFT and RIGHT raise an
        ' invalid length error.
        F("__left", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), Nothing, CObj(Left(ToStr(a(0)), Math.Max(0, CInt(a(1)))))), True)
        F("__right", Function(a) If(Nul(a(0)) OrElse Nul(a(1)), Nothing, CObj(Right(ToStr(a(0)), Math.Max(0, CInt(a(1)))))), True)
        F("year", Function(a) If(Nul(a(0)), Nothing, CObj(CLng(ToDate(a(0)).Year))), True)
        F("month", Function(a) If(Nul(a(0)), Nothing, CObj(CLng(ToDate(a(0)).Month))), True)
        F("day", Function(a) If(Nul(a(0)), Nothing, CObj(CLng(ToDate(a(0)).Day))), True)
        F("__dateadd", Function(a) If(Nul(a(1)) OrElse Nul(a(2)), Nothing, CObj(DateAdd(Part(a(0)), CDbl(a(1)), ToDate(a(2))).ToString(DF, Inv))), True)
        F("__datediff", Function(a) If(Nul(a(1)) OrElse Nul(a(2)), Nothing, CObj(DateDiff(Part(a(0)), ToDate(a(1)), ToDate(a(2))))), True)
    End Sub
End Module

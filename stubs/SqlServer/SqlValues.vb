' Stand-in for SQL Server: value conversions (CAST/CONVERT, dates) and the T-SQL functions registered on SQLite.
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module SqlValues
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss.fff"
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private ReadOnly Tr As CultureInfo = CultureInfo.GetCultureInfo("tr-TR")
    Private ReadOnly Base1900 As New DateTime(1900, 1, 1)
    Public ReadOnly CanonicalDate As New Regex("^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}\.\d{3}$", RegexOptions.Compiled)

    Private ReadOnly Formats As String() = {
        DateFormat, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-dd", "yyyyMMdd", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm",
        "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.fff", "yyyy-MM-dd HH:mm:ss.fffffff", "yyyy-MM-dd HH:mm:ss.ff", "yyyy-MM-dd HH:mm:ss.f",
        "dd.MM.yyyy", "dd.MM.yyyy HH:mm:ss", "dd.MM.yyyy HH:mm", "d.M.yyyy", "d.M.yyyy HH:mm:ss", "yyyy.MM.dd",
        "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss", "M/d/yyyy", "M/d/yyyy h:mm:ss tt", "yyyy/MM/dd", "dd-MM-yyyy"}
    Private ReadOnly DayFirstFormats As String() = {"dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy"}

    ''' <summary>A value as SQLite stores it: Long, Double, String, Byte() or Nothing.</summary>
    Public Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Select Case True
            Case TypeOf v Is DateTime : Return CDate(v).ToString(DateFormat, Inv)
            Case TypeOf v Is Boolean : Return If(CBool(v), 1L, 0L)
            Case TypeOf v Is Decimal, TypeOf v Is Single : Return CDbl(v)
            Case TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte, TypeOf v Is Long : Return CLng(v)
            Case TypeOf v Is Guid : Return v.ToString()
        End Select
        Return v
    End Function

    Public Function ToDate(v As Object, Optional style As Integer = 0) As DateTime?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is DateTime Then Return CDate(v)
        If TypeOf v Is Long Then
            Dim n = CLng(v)
            ' A whole number that reads as yyyyMMdd, e.g. 20240115, is taken as that date; SQL
            ' Server takes every integer as a day count from 1900-01-01.
            If n >= 17530101 AndAlso n <= 99991231 Then
                Dim d As DateTime
                If DateTime.TryParseExact(n.ToString(), "yyyyMMdd", Inv, DateTimeStyles.None, d) Then Return d
            End If
            Return Base1900.AddDays(n)
        End If
        If TypeOf v Is Double Then Return Base1900.AddDays(CDbl(v))
        If TypeOf v Is Byte() Then Return Nothing
        Dim s = CStr(v).Trim()
        If s = "" Then Return Base1900
        Dim r As DateTime
        If (style = 103 OrElse style = 3 OrElse style = 104 OrElse style = 105) AndAlso DateTime.TryParseExact(s, DayFirstFormats, Inv, DateTimeStyles.None, r) Then Return r
        If DateTime.TryParseExact(s, Formats, Inv, DateTimeStyles.None, r) Then Return r
        If DateTime.TryParse(s, Inv, DateTimeStyles.None, r) Then Return r
        Return Nothing
    End Function

    Public Function FormatDate(d As DateTime) As String
        Return d.ToString(DateFormat, Inv)
    End Function

    ''' <summary>Normal form of a stored date; what does not read as a date stays as it is.</summary>
    Public Function NormDate(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        If TypeOf v Is String AndAlso CanonicalDate.IsMatch(CStr(v)) Then Return v
        Dim d = ToDate(v)
        If d Is Nothing Then Return v
        Return FormatDate(d.Value)
    End Function

    Public Function ToDecimal(v As Object) As Decimal?
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Select Case True
            Case TypeOf v Is Long : Return CDec(CLng(v))
            Case TypeOf v Is Double : Return CDec(CDbl(v))
            Case TypeOf v Is Decimal : Return CDec(v)
            Case TypeOf v Is Boolean : Return If(CBool(v), 1D, 0D)
            Case TypeOf v Is String
                Dim s = CStr(v).Trim()
                ' Blank text reads as 0 for every numeric target; SQL Server gives 0 for int and
                ' float but fails when converting it to decimal.
                If s = "" Then Return 0D
                Dim d As Decimal
                If Decimal.TryParse(s, NumberStyles.Float, Inv, d) Then Return d
                Throw New SqlError("Error converting data type varchar to numeric.", 8114)
        End Select
        Return Nothing
    End Function

    Public Function ToText(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Select Case True
            Case TypeOf v Is String : Return CStr(v)
            Case TypeOf v Is Double : Return CDec(CDbl(v)).ToString(Inv)
            Case TypeOf v Is Byte() : Return Encoding.UTF8.GetString(CType(v, Byte()))
            Case TypeOf v Is DateTime : Return FormatDate(CDate(v))
        End Select
        Return Convert.ToString(v, Inv)
    End Function

    Private Function TypeParts(type As String, ByRef args As String) As String
        Dim s = type.Trim().ToLowerInvariant().Replace(" ", "")
        Dim i = s.IndexOf("("c)
        args = ""
        If i < 0 Then Return s
        args = s.Substring(i + 1).TrimEnd(")"c)
        Return s.Substring(0, i)
    End Function

    ''' <summary>CAST/CONVERT of a stored value to a T-SQL type; the result is again a stored value.</summary>
    Public Function ConvertTo(v As Object, type As String, Optional style As Integer = -1) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Dim args As String = ""
        Dim base = TypeParts(type, args)
        Select Case base
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext", "sysname", "uniqueidentifier"
                Dim s As String
                If style >= 0 AndAlso TypeOf v Is String AndAlso CanonicalDate.IsMatch(CStr(v)) Then
                    s = DateToString(ToDate(v).Value, style)
                Else
                    s = ToText(v)
                End If
                Dim n As Integer
                ' A char type without a length cuts at 30 as CAST does, but declared variables
                ' come through here too, where SQL Server's default declared length is 1; char and
                ' nchar are not padded with blanks to their length as SQL Server pads them.
                If args = "" AndAlso (base.EndsWith("char")) Then n = 30 Else Integer.TryParse(args, n)
                If n > 0 AndAlso s.Length > n Then s = s.Substring(0, n)
                Return s
            Case "int", "integer", "bigint", "smallint", "tinyint"
                If TypeOf v Is Long Then Return v
                ' Text with a fraction such as '1.5' truncates to 1 here, and unreadable text
                ' raises 8114; SQL Server fails both conversions to int with error 245.
                Return CLng(Decimal.Truncate(ToDecimal(v).Value))
            Case "decimal", "numeric", "money", "smallmoney"
                Dim d = ToDecimal(v).Value
                Dim scale = If(base.EndsWith("money"), 4, 0)
                Dim parts = args.Split(","c)
                If parts.Length > 1 Then Integer.TryParse(parts(1), scale)
                Return CDbl(Math.Round(d, scale, MidpointRounding.AwayFromZero))
            Case "float", "real", "double"
                Return CDbl(ToDecimal(v).Value)
            Case "bit"
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim().ToLowerInvariant()
                    If s = "true" Then Return 1L
                    If s = "false" Then Return 0L
                End If
                Return If(ToDecimal(v).Value <> 0, 1L, 0L)
            Case "date"
                Dim d = ToDate(v, style)
                If d Is Nothing Then Throw New SqlError("Conversion failed when converting date and/or time from character string.", 241)
                ' The date keeps a 00:00:00.000 time part in its text, where SQL Server's date
                ' type holds no time.
                Return FormatDate(d.Value.Date)
            Case "datetime", "smalldatetime", "datetime2", "datetimeoffset"
                Dim d = ToDate(v, style)
                If d Is Nothing Then Throw New SqlError("Conversion failed when converting date and/or time from character string.", 241)
                ' Milliseconds are kept exactly, while SQL Server's datetime rounds them to steps
                ' of .000, .003 and .007.
                Return FormatDate(d.Value)
            Case "time"
                Dim d = ToDate(v, style)
                ' Unreadable text gives NULL here instead of SQL Server's conversion error 241.
                Return If(d Is Nothing, Nothing, d.Value.ToString("HH:mm:ss.fff", Inv))
            Case "varbinary", "binary", "image"
                If TypeOf v Is Byte() Then Return v
                ' Text becomes its UTF-8 bytes, while SQL Server gives the varchar's code-page
                ' bytes or, for nvarchar, UTF-16.
                Return Encoding.UTF8.GetBytes(ToText(v))
        End Select
        Return v
    End Function

    Public Function DateToString(d As DateTime, style As Integer) As String
        Dim f As String
        Select Case style
            Case 1 : f = "MM/dd/yy"
            Case 101 : f = "MM/dd/yyyy"
            Case 2 : f = "yy.MM.dd"
            Case 102 : f = "yyyy.MM.dd"
            Case 3 : f = "dd/MM/yy"
            Case 103 : f = "dd/MM/yyyy"
            Case 4 : f = "dd.MM.yy"
            Case 104 : f = "dd.MM.yyyy"
            Case 5 : f = "dd-MM-yy"
            Case 105 : f = "dd-MM-yyyy"
            Case 106 : f = "dd MMM yyyy"
            Case 8, 108, 24 : f = "HH:mm:ss"
            Case 10 : f = "MM-dd-yy"
            Case 110 : f = "MM-dd-yyyy"
            Case 11 : f = "yy/MM/dd"
            Case 111 : f = "yyyy/MM/dd"
            Case 12 : f = "yyMMdd"
            Case 112 : f = "yyyyMMdd"
            Case 14, 114 : f = "HH:mm:ss:fff"
            Case 20, 120 : f = "yyyy-MM-dd HH:mm:ss"
            Case 21, 121, 25 : f = DateFormat
            Case 23 : f = "yyyy-MM-dd"
            Case 126 : f = "yyyy-MM-ddTHH:mm:ss.fff"
            ' Every unlisted style falls to this format, including numbers SQL Server rejects as
            ' invalid styles.
            Case Else : f = "MMM d yyyy h:mmtt"
        End Select
        Return d.ToString(f, Inv)
    End Function

    Private Function Part(p As Object) As String
        Dim s = CStr(p).ToLowerInvariant()
        Select Case s
            Case "yy", "yyyy", "year" : Return "year"
            Case "qq", "q", "quarter" : Return "quarter"
            Case "mm", "m", "month" : Return "month"
            Case "dy", "y", "dayofyear" : Return "dayofyear"
            Case "dd", "d", "day" : Return "day"
            Case "wk", "ww", "week" : Return "week"
            Case "dw", "w", "weekday" : Return "weekday"
            Case "hh", "hour" : Return "hour"
            Case "mi", "n", "minute" : Return "minute"
            Case "ss", "s", "second" : Return "second"
            Case "ms", "millisecond" : Return "millisecond"
        End Select
        Return s
    End Function

    Private Function DateAdd(p As Object, n As Object, d As Object) As Object
        Dim dt = ToDate(d)
        If dt Is Nothing OrElse n Is Nothing OrElse TypeOf n Is DBNull Then Return Nothing
        Dim k = CInt(ToDecimal(n).Value)
        Dim x = dt.Value
        Select Case Part(p)
            Case "year" : x = x.AddYears(k)
            Case "quarter" : x = x.AddMonths(3 * k)
            Case "month" : x = x.AddMonths(k)
            Case "week" : x = x.AddDays(7 * k)
            Case "hour" : x = x.AddHours(k)
            Case "minute" : x = x.AddMinutes(k)
            Case "second" : x = x.AddSeconds(k)
            Case "millisecond" : x = x.AddMilliseconds(k)
            Case Else : x = x.AddDays(k)
        End Select
        Return FormatDate(x)
    End Function

    Private Function DateDiff(p As Object, a As Object, b As Object) As Object
        Dim x = ToDate(a), y = ToDate(b)
        If x Is Nothing OrElse y Is Nothing Then Return Nothing
        Dim d1 = x.Value, d2 = y.Value
        Select Case Part(p)
            Case "year" : Return CLng(d2.Year - d1.Year)
            Case "quarter" : Return CLng((d2.Year - d1.Year) * 4 + (d2.Month - 1) \ 3 - (d1.Month - 1) \ 3)
            Case "month" : Return CLng((d2.Year - d1.Year) * 12 + d2.Month - d1.Month)
            Case "week" : Return CLng((d2.Date.AddDays(-CInt(d2.DayOfWeek)) - d1.Date.AddDays(-CInt(d1.DayOfWeek))).Days \ 7)
            Case "hour" : Return CLng(Math.Floor((Trunc(d2, TimeSpan.TicksPerHour) - Trunc(d1, TimeSpan.TicksPerHour)).TotalHours))
            Case "minute" : Return CLng(Math.Floor((Trunc(d2, TimeSpan.TicksPerMinute) - Trunc(d1, TimeSpan.TicksPerMinute)).TotalMinutes))
            Case "second" : Return CLng(Math.Floor((Trunc(d2, TimeSpan.TicksPerSecond) - Trunc(d1, TimeSpan.TicksPerSecond)).TotalSeconds))
            Case "millisecond" : Return CLng((d2 - d1).TotalMilliseconds)
            Case Else : Return CLng((d2.Date - d1.Date).Days)
        End Select
    End Function

    Private Function Trunc(d As DateTime, ticks As Long) As DateTime
        Return New DateTime(d.Ticks - d.Ticks Mod ticks)
    End Function

    Private Function DatePart(p As Object, d As Object) As Object
        Dim x = ToDate(d)
        If x Is Nothing Then Return Nothing
        Dim v = x.Value
        Select Case Part(p)
            Case "year" : Return CLng(v.Year)
            Case "quarter" : Return CLng((v.Month - 1) \ 3 + 1)
            Case "month" : Return CLng(v.Month)
            Case "dayofyear" : Return CLng(v.DayOfYear)
            Case "week" : Return CLng(Inv.Calendar.GetWeekOfYear(v, CalendarWeekRule.FirstDay, DayOfWeek.Sunday))
            Case "weekday" : Return CLng(CInt(v.DayOfWeek) + 1)
            Case "hour" : Return CLng(v.Hour)
            Case "minute" : Return CLng(v.Minute)
            Case "second" : Return CLng(v.Second)
            Case "millisecond" : Return CLng(v.Millisecond)
            Case Else : Return CLng(v.Day)
        End Select
    End Function

    Private Function Nz(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>The T-SQL functions the program's SQL calls, on one SQLite connection.</summary>
    Public Sub Register(c As SqliteConnection)
        c.CreateFunction("dn_getdate", Function() FormatDate(DateTime.Now), False)
        c.CreateFunction("dn_normdate", Function(v As Object) NormDate(v), True)
        c.CreateFunction("dn_len", Function(v As Object) If(Nz(v), Nothing, CObj(CLng(ToText(v).TrimEnd(" "c).Length))), True)
        c.CreateFunction("dn_left", Function(v As Object, n As Long) If(Nz(v), Nothing, CObj(Left(ToText(v), CInt(Math.Max(0, n))))), True)
        c.CreateFunction("dn_right", Function(v As Object, n As Long) If(Nz(v), Nothing, CObj(Right(ToText(v), CInt(Math.Max(0, n))))), True)
        c.CreateFunction("dn_charindex", Function(a As Object, b As Object) CharIndex(a, b, 1), True)
        c.CreateFunction("dn_charindex", Function(a As Object, b As Object, s As Long) CharIndex(a, b, CInt(s)), True)
        c.CreateFunction("dn_year", Function(v As Object) DatePart("year", v), True)
        c.CreateFunction("dn_month", Function(v As Object) DatePart("month", v), True)
        c.CreateFunction("dn_day", Function(v As Object) DatePart("day", v), True)
        c.CreateFunction("dn_datepart", Function(p As Object, v As Object) DatePart(p, v), True)
        ' DATENAME gives the number as text, e.g. 3 for March, where SQL Server gives names such
        ' as March for month and weekday.
        c.CreateFunction("dn_datename", Function(p As Object, v As Object) ToText(DatePart(p, v)), True)
        c.CreateFunction("dn_dateadd", Function(p As Object, n As Object, v As Object) DateAdd(p, n, v), True)
        c.CreateFunction("dn_datediff", Function(p As Object, a As Object, b As Object) DateDiff(p, a, b), True)
        c.CreateFunction("dn_newid", Function() Guid.NewGuid().ToString().ToUpperInvariant(), False)
        c.CreateFunction("dn_replicate", Function(v As Object, n As Long) If(Nz(v), Nothing, CObj(String.Concat(Enumerable.Repeat(ToText(v), CInt(Math.Max(0, n)))))), True)
        c.CreateFunction("dn_space", Function(n As Long) New String(" "c, CInt(Math.Max(0, n))), True)
        ' A value wider than 10 characters comes back in full, where SQL Server's STR returns ten
        ' asterisks.
        c.CreateFunction("dn_str", Function(v As Object) If(Nz(v), Nothing, CObj(Math.Round(ToDecimal(v).Value).ToString(Inv).PadLeft(10))), True)
        c.CreateFunction("dn_ceiling", Function(v As Object) If(Nz(v), Nothing, CObj(CDbl(Math.Ceiling(ToDecimal(v).Value)))), True)
        c.CreateFunction("dn_floor", Function(v As Object) If(Nz(v), Nothing, CObj(CDbl(Math.Floor(ToDecimal(v).Value)))), True)
        ' Only what Decimal.TryParse reads counts, so text such as '$' gives 0, where SQL Server's
        ' ISNUMERIC gives 1.
        c.CreateFunction("dn_isnumeric", Function(v As Object) If(Nz(v), 0L, If(Decimal.TryParse(ToText(v), NumberStyles.Float, Inv, Nothing), 1L, 0L)), True)
        c.CreateFunction("dn_cast", Function(v As Object, t As String) ConvertTo(v, t), True)
        c.CreateFunction("dn_convert", Function(t As String, v As Object) ConvertTo(v, t), True)
        c.CreateFunction("dn_convert", Function(t As String, v As Object, s As Long) ConvertTo(v, t, CInt(s)), True)
        c.CreateFunction("upper", Function(v As Object) If(Nz(v), Nothing, CObj(ToText(v).ToUpper(Tr))), True)
        c.CreateFunction("lower", Function(v As Object) If(Nz(v), Nothing, CObj(ToText(v).ToLower(Tr))), True)
        ' dbo.TRK of the company script: Latin-1 stand-ins of the Turkish letters back to the letters
        c.CreateFunction("TRK", Function(v As Object) If(Nz(v), Nothing, CObj(ToText(v).Replace("Ý", "İ").Replace("ý", "ı").Replace("Þ", "Ş").Replace("þ", "ş").Replace("Ð", "Ğ").Replace("ð", "ğ"))), True)
        ' text columns compare as a case-insensitive Turkish collation does, trailing blanks ignored
        c.CreateCollation("NOCASE", Function(a, b) String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), Tr, CompareOptions.IgnoreCase))
        ' LIKE with T-SQL patterns ([..] sets) and the same case rule; SQLite calls like(pattern, value[, escape])
        c.CreateFunction("like", Function(p As Object, v As Object) SqlLike(p, v, Nothing), True)
        c.CreateFunction("like", Function(p As Object, v As Object, e As Object) SqlLike(p, v, e), True)
    End Sub

    Private ReadOnly LikeCache As New System.Collections.Concurrent.ConcurrentDictionary(Of String, Regex)

    Private Function SqlLike(pattern As Object, value As Object, escape As Object) As Object
        If Nz(pattern) OrElse Nz(value) Then Return Nothing
        Dim p = ToText(pattern).ToUpper(Tr)
        Dim esc = If(Nz(escape), "", ToText(escape))
        Dim rx = LikeCache.GetOrAdd(esc & ChrW(0) & p,
            Function(key)
                Dim sb As New StringBuilder("^")
                Dim i = 0
                While i < p.Length
                    Dim ch = p(i)
                    If esc <> "" AndAlso ch = esc(0) AndAlso i + 1 < p.Length Then
                        sb.Append(Regex.Escape(p(i + 1).ToString())) : i += 2 : Continue While
                    End If
                    Select Case ch
                        Case "%"c : sb.Append(".*")
                        Case "_"c : sb.Append(".")
                        Case "["c
                            Dim j = p.IndexOf("]"c, i + 1)
                            If j < 0 Then
                                sb.Append("\[")
                            Else
                                Dim inner = p.Substring(i + 1, j - i - 1)
                                Dim neg = inner.StartsWith("^")
                                If neg Then inner = inner.Substring(1)
                                sb.Append("[").Append(If(neg, "^", "")).Append(inner.Replace("\", "\\").Replace("[", "\[")).Append("]")
                                i = j
                            End If
                        Case Else : sb.Append(Regex.Escape(ch.ToString()))
                    End Select
                    i += 1
                End While
                Return New Regex(sb.Append("$").ToString(), RegexOptions.Singleline Or RegexOptions.CultureInvariant)
            End Function)
        Return If(rx.IsMatch(ToText(value).ToUpper(Tr)), 1L, 0L)
    End Function

    Private Function CharIndex(needle As Object, hay As Object, start As Integer) As Object
        If Nz(needle) OrElse Nz(hay) Then Return Nothing
        Dim h = ToText(hay)
        Dim s = Math.Max(1, start) - 1
        If s > h.Length Then Return 0L
        Return CLng(h.IndexOf(ToText(needle), s, StringComparison.CurrentCultureIgnoreCase) + 1)
    End Function
End Module

Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer

    Public Sub New(message As String, Optional number As Integer = 50000)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

' Stand-in for SQL Server: the TDS type of a result column, from its declared SQLite type or else from its values.
Imports System.Globalization

Public Class ColumnType
    Public Token As Byte
    Public Size As Integer
    Public Precision As Integer
    Public Scale As Integer

    Private Shared Function Make(token As Byte, size As Integer, Optional precision As Integer = 0, Optional scale As Integer = 0) As ColumnType
        Return New ColumnType With {.Token = token, .Size = size, .Precision = precision, .Scale = scale}
    End Function

    Private Shared Function Dec(precision As Integer, scale As Integer) As ColumnType
        precision = Math.Max(1, Math.Min(38, precision))
        Dim size = If(precision <= 9, 5, If(precision <= 19, 9, If(precision <= 28, 13, 17)))
        Return Make(&H6A, size, precision, Math.Min(scale, precision))
    End Function

    Private Shared Function Text(chars As Integer) As ColumnType
        If chars <= 0 OrElse chars > 4000 Then Return Make(&HE7, &HFFFF)
        Return Make(&HE7, chars * 2)
    End Function

    Public Shared Function From(decl As String, hint As String, values As IEnumerable(Of Object)) As ColumnType
        If String.IsNullOrWhiteSpace(decl) AndAlso hint IsNot Nothing Then
            If Not hint.StartsWith("~") Then Return From(hint, Nothing, values)
            Dim t = Infer(values)
            If t.Token = &H26 OrElse (t.Token = &H6A AndAlso t.Scale < 2) OrElse values.All(Function(v) v Is Nothing) Then Return From(hint.Substring(1), Nothing, values)
            Return t
        End If
        If String.IsNullOrWhiteSpace(decl) Then Return Infer(values)
        Dim d = decl.Trim().ToLowerInvariant().Replace(" ", "")
        Dim args = ""
        Dim i = d.IndexOf("("c)
        Dim base = d
        If i >= 0 Then
            base = d.Substring(0, i)
            args = d.Substring(i + 1).TrimEnd(")"c)
        End If
        Dim a = args.Split(","c)
        Dim n1 = 0, n2 = 0
        Integer.TryParse(a(0), n1)
        If a.Length > 1 Then Integer.TryParse(a(1), n2)
        Select Case base
            Case "int", "integer" : Return Make(&H26, 4)
            Case "bigint" : Return Make(&H26, 8)
            Case "smallint" : Return Make(&H26, 2)
            Case "tinyint" : Return Make(&H26, 1)
            Case "bit" : Return Make(&H68, 1)
            Case "decimal", "numeric" : Return Dec(If(args = "", 18, n1), n2)
            ' money and smallmoney are reported as decimal(19,4) and decimal(10,4), whereas SQL
            ' Server sends them as its own money types.
            Case "money" : Return Dec(19, 4)
            Case "smallmoney" : Return Dec(10, 4)
            Case "float", "double" : Return Make(&H6D, 8)
            Case "real" : Return Make(&H6D, 4)
            ' smalldatetime, date and datetime2 are reported with the same type and 8-byte size as
            ' datetime, whereas SQL Server gives each of them its own type and size.
            Case "datetime", "smalldatetime", "date", "datetime2" : Return Make(&H6F, 8)
            Case "varbinary", "binary", "image", "blob", "timestamp", "rowversion"
                If base = "image" OrElse base = "blob" OrElse n1 <= 0 OrElse n1 > 8000 Then Return Make(&HA5, &HFFFF)
                Return Make(&HA5, n1)
            ' char and varchar get the same two-bytes-per-character type as nchar and nvarchar,
            ' while SQL Server keeps them as separate non-Unicode types.
            Case "char", "varchar", "nchar", "nvarchar" : Return Text(If(args = "", 1, n1))
            Case "text", "ntext", "xml" : Return Text(-1)
            Case "sysname" : Return Text(128)
            ' uniqueidentifier and time go out as 40-character text, while SQL Server sends them
            ' as their own types.
            Case "uniqueidentifier", "time" : Return Text(40)
        End Select
        Return Infer(values)
    End Function

    Private Shared Function Infer(values As IEnumerable(Of Object)) As ColumnType
        Dim ints = 0, reals = 0, texts = 0, blobs = 0, dates = 0, empties = 0, numericTexts = 0
        Dim bigInt = False
        Dim scale = 0
        Dim maxLen = 1
        For Each v In values
            If v Is Nothing Then Continue For
            Select Case True
                Case TypeOf v Is Long
                    ints += 1
                    Dim l = CLng(v)
                    If l > Integer.MaxValue OrElse l < Integer.MinValue Then bigInt = True
                Case TypeOf v Is Double
                    reals += 1
                    Dim dv = CDbl(v)
                    If Not Double.IsNaN(dv) AndAlso Math.Abs(dv) < 1.0E+20 Then scale = Math.Max(scale, (Decimal.GetBits(CDec(dv))(3) >> 16) And &HFF)
                Case TypeOf v Is Byte()
                    blobs += 1
                Case Else
                    Dim s = CStr(v)
                    maxLen = Math.Max(maxLen, s.Length)
                    If s = "" Then
                        empties += 1
                    ElseIf SqlValues.CanonicalDate.IsMatch(s) Then
                        dates += 1
                    Else
                        texts += 1
                    End If
            End Select
        Next
        If blobs > 0 Then Return Make(&HA5, &HFFFF)
        If texts > 0 Then Return Text(Math.Max(maxLen, 4000))
        If dates > 0 Then Return If(ints + reals = 0, Make(&H6F, 8), Text(4000))
        If reals > 0 Then Return Dec(38, Math.Min(10, Math.Max(2, scale)))
        If ints > 0 Then Return Make(&H26, If(bigInt, 8, 4))
        Return Text(4000)
    End Function

    ''' <summary>A stored value in this column's type (Long, Boolean, Double, DateTime, Decimal, String, Byte()), Nothing for NULL.</summary>
    Public Function Convert(v As Object) As Object
        If v Is Nothing Then Return Nothing
        Try
            Select Case Token
                Case &H26
                    If TypeOf v Is Long Then Return v
                    If TypeOf v Is String AndAlso CStr(v).Trim() = "" Then Return 0L
                    Return CLng(Decimal.Truncate(SqlValues.ToDecimal(v).Value))
                Case &H68
                    If TypeOf v Is String Then
                        Dim s = CStr(v).Trim().ToLowerInvariant()
                        If s = "true" Then Return True
                        If s = "false" OrElse s = "" Then Return False
                    End If
                    Return SqlValues.ToDecimal(v).Value <> 0
                Case &H6D
                    Return CDbl(SqlValues.ToDecimal(v).Value)
                Case &H6F
                    Dim d = SqlValues.ToDate(v)
                    If d Is Nothing Then Return Nothing
                    Return d.Value
                Case &H6A
                    Return SqlValues.ToDecimal(v).Value
                Case &HE7
                    Return SqlValues.ToText(v)
                Case &HA5
                    If TypeOf v Is Byte() Then Return v
                    Return Encoding.UTF8.GetBytes(SqlValues.ToText(v))
            End Select
        Catch ex As Exception
            ' a value that does not read as the column's type goes out as NULL
            Return Nothing
        End Try
        Return Nothing
    End Function
End Class

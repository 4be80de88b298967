Imports System.ComponentModel
Imports System.Reflection

Namespace ObredexCommon.Obredex

    ''' <summary>Conversions of grid and editor values.</summary>
    Public Class Convert

        ''' <summary>
        ''' One row per value of the enum (ID, NAME), in declaration order. NAME is the value's Description, else
        ''' its first name with "_" shown as a space.
        ''' </summary>
        Public Function EnumToDatatable(tur As Type) As DataTable
            Dim Tablo As New DataTable
            Tablo.Columns.Add("ID", GetType(Integer))
            Tablo.Columns.Add("NAME", GetType(String))
            Dim Gorulen As New HashSet(Of Integer)
            For Each Alan In tur.GetFields(BindingFlags.Public Or BindingFlags.Static).OrderBy(Function(f) f.MetadataToken)
                Dim Deger = CInt(Alan.GetValue(Nothing))
                If Not Gorulen.Add(Deger) Then Continue For
                Dim Aciklama = Alan.GetCustomAttribute(Of DescriptionAttribute)()
                Tablo.Rows.Add(Deger, If(Aciklama IsNot Nothing, Aciklama.Description, Alan.Name.Replace("_", " ")))
            Next
            Return Tablo
        End Function

        ''' <summary>Turkish letters to their plain Latin forms (a ledger code keeps only plain characters).</summary>
        Public Function OzelKarakterToString(metin As String) As String
            If metin Is Nothing Then Return ""
            Dim Harfler As New System.Text.StringBuilder(metin)
            For Each Cift In {"çc", "ÇC", "ğg", "ĞG", "ıi", "İI", "öo", "ÖO", "şs", "ŞS", "üu", "ÜU"}
                Harfler.Replace(Cift(0), Cift(1))
            Next
            Return Harfler.ToString.Trim
        End Function

        ''' <summary>Empty or non-numeric gives 0.</summary>
        Public Function StringToDecimal(deger As Object) As Decimal
            Dim Sonuc As Decimal
            If deger Is Nothing OrElse IsDBNull(deger) Then Return 0
            If TypeOf deger Is Decimal OrElse TypeOf deger Is Double OrElse TypeOf deger Is Integer Then Return CDec(deger)
            Return If(Decimal.TryParse(deger.ToString.Trim, Sonuc), Sonuc, 0)
        End Function

        ''' <summary>Empty or non-numeric gives 0.</summary>
        Public Function StringToInteger(deger As String) As Integer
            Dim Sonuc As Integer
            Return If(Integer.TryParse(If(deger, "").Trim, Sonuc), Sonuc, 0)
        End Function

        ''' <summary>Empty or not a date gives 01.01.1900, the stored "no date".</summary>
        Public Function StringToDate(deger As String) As Date
            Dim Sonuc As Date
            Return If(Date.TryParse(If(deger, "").Trim, Sonuc), Sonuc, New Date(1900, 1, 1))
        End Function
    End Class

End Namespace

Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns

Namespace ObredexCommon.Obredex.Editors

    ''' <summary>Number formats of grid columns by their count of decimal digits.</summary>
    Public Class HaneBoy
        Public Enum ButtonType
            Yok = 0
        End Enum

        ''' <summary>Shows the column's numbers with the given decimal digits and thousands separators.</summary>
        Public Shared Sub Column(kolon As GridColumn, hane As Integer, buton As ButtonType)
            kolon.DisplayFormat.FormatType = FormatType.Numeric
            kolon.DisplayFormat.FormatString = "n" & Math.Max(0, hane)
        End Sub
    End Class

End Namespace

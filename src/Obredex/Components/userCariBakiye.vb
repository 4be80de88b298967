' Reads: SirketName..CARHAR: CARHARCARKOD, CARHARGCFLAG (1 debit, 2 credit), CARHARTUTAR, CARHARDOVKOD, CARHARDOVTUTAR;
'        SirketName..CARKART: CARKOD, CARUNVAN.
Imports System.Data.SqlClient
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexComponents

    ''' <summary>
    ''' The account balance panel: for one account, its debit, credit and balance in local currency
    ''' (CARHARTUTAR) and, per foreign currency, in that currency (CARHARDOVTUTAR).
    ''' </summary>
    Public Class userCariBakiye
        Inherits DevExpress.XtraEditors.XtraUserControl

        Public WithEvents GridControlCariBakiye As New DevExpress.XtraGrid.GridControl
        Public WithEvents GridViewCariBakiye As New DevExpress.XtraGrid.Views.Grid.GridView
        Dim lblCari As New DevExpress.XtraEditors.LabelControl
        Dim Msg As New Messages(Islemler.ApplicationName)

        Public Sub New()
            GridViewCariBakiye.Name = "GridViewCariBakiye"
            GridViewCariBakiye.OptionsBehavior.Editable = False
            ' Automatic columns are off, so the grid shows only the four columns added below,
            ' whatever else the DataTable holds.
            GridViewCariBakiye.OptionsBehavior.AutoPopulateColumns = False
            GridControlCariBakiye.MainView = GridViewCariBakiye
            GridViewCariBakiye.GridControl = GridControlCariBakiye
            ' These field names must match the column aliases in Getir's query (DOVKOD, BORC,
            ' ALACAK, BAKIYE); renaming one side without the other leaves a column empty.
            GridViewCariBakiye.Columns.AddVisible("DOVKOD", "Döviz")
            GridViewCariBakiye.Columns.AddVisible("BORC", "Borç")
            GridViewCariBakiye.Columns.AddVisible("ALACAK", "Alacak")
            GridViewCariBakiye.Columns.AddVisible("BAKIYE", "Bakiye")
            For Each col As DevExpress.XtraGrid.Columns.GridColumn In GridViewCariBakiye.Columns
                ' Every column except the currency code uses "n2", meaning group separators and
                ' two decimals in the current culture, so 1234.5 shows as 1,234.50 under en-US.
                If col.FieldName <> "DOVKOD" Then
                    col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    col.DisplayFormat.FormatString = "n2"
                End If
            Next
            GridControlCariBakiye.Dock = DockStyle.Fill
            lblCari.Dock = DockStyle.Top
            ' The Fill grid is added before the Top label, so the label is docked first and the
            ' grid fills the space below it.
            Controls.Add(GridControlCariBakiye)
            Controls.Add(lblCari)
        End Sub

        ''' <summary>Reads the account's totals; an empty or unknown code empties the panel.</summary>
        Public Sub Getir(CarKod As String)
            Try
                Using Baglan As New SqlConnection(Islemler.Command.Connection.ConnectionString)
                    Baglan.Open()
                    ' The name lookup decides the whole result: ExecuteScalar returns Nothing when
                    ' no CARKART row matches, so an unknown or empty code loads no totals.
                    Dim Cmd As New SqlCommand("SELECT CARUNVAN FROM " & Islemler.SirketName & "..CARKART WITH(NOLOCK) WHERE CARKOD=@CarKod", Baglan)
                    ' A Nothing code is sent as an empty string; the same @CarKod parameter stays
                    ' on Cmd and is reused by the totals query below.
                    Cmd.Parameters.AddWithValue("@CarKod", If(CarKod, ""))
                    Dim Unvan = Cmd.ExecuteScalar
                    Dim dt As New DataTable
                    If Unvan IsNot Nothing Then
                        ' The first SELECT has no GROUP BY, so it always returns one TL row, and
                        ' ISNULL turns the sums of an account with no movements into 0. Each
                        ' foreign currency then adds one row, and blank or TL codes are left out.
                        ' Movements with a flag other than 1 or 2 count in no column. For example,
                        ' debit 100 and credit 30 give BORC 100, ALACAK 30, BAKIYE 70.
                        Cmd.CommandText = "SELECT 'TL' AS DOVKOD," &
                            " ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR ELSE 0 END),0) AS BORC," &
                            " ISNULL(SUM(CASE WHEN CARHARGCFLAG=2 THEN CARHARTUTAR ELSE 0 END),0) AS ALACAK," &
                            " ISNULL(SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARTUTAR WHEN CARHARGCFLAG=2 THEN -CARHARTUTAR ELSE 0 END),0) AS BAKIYE" &
                            " FROM " & Islemler.SirketName & "..CARHAR WITH(NOLOCK) WHERE CARHARCARKOD=@CarKod" &
                            " UNION ALL SELECT CARHARDOVKOD," &
                            " SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARDOVTUTAR ELSE 0 END)," &
                            " SUM(CASE WHEN CARHARGCFLAG=2 THEN CARHARDOVTUTAR ELSE 0 END)," &
                            " SUM(CASE WHEN CARHARGCFLAG=1 THEN CARHARDOVTUTAR WHEN CARHARGCFLAG=2 THEN -CARHARDOVTUTAR ELSE 0 END)" &
                            " FROM " & Islemler.SirketName & "..CARHAR WITH(NOLOCK) WHERE CARHARCARKOD=@CarKod AND ISNULL(CARHARDOVKOD,'') NOT IN ('','TL')" &
                            " GROUP BY CARHARDOVKOD"
                        Using da As New SqlDataAdapter(Cmd)
                            da.Fill(dt)
                        End Using
                    End If
                    ' This line also sets the label to empty for an unknown code, so the previous
                    ' account's name does not stay on screen.
                    lblCari.Text = If(Unvan Is Nothing, "", CarKod & " - " & Unvan.ToString.Trim)
                    ' For an unknown code dt has no rows, so the grid is cleared rather than left
                    ' showing the previous account.
                    GridControlCariBakiye.DataSource = dt
                End Using
            Catch ex As Exception
                ' The label and the grid are set only after both queries succeed, so after an
                ' error the panel keeps showing its previous account.
                Msg.Hata(ex)
            End Try
        End Sub

    End Class

End Namespace

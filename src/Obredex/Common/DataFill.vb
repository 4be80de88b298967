Imports System.Data.SqlClient
Imports DevExpress.XtraGrid

Namespace ObredexCommon.Obredex.Data

    ''' <summary>Runs a ready command and hands back or binds its rows.</summary>
    Public Class DataFill
        ''' <summary>The rows of the command's query (its connection is opened if closed).</summary>
        Public Shared Function Datatable(komut As SqlCommand) As DataTable
            Dim Tablo As New DataTable
            If komut.Connection.State = ConnectionState.Closed Then komut.Connection.Open()
            Using Oku As New SqlDataAdapter(komut)
                Oku.Fill(Tablo)
            End Using
            Return Tablo
        End Function

        ''' <summary>Shows the rows of the command's query in the grid.</summary>
        Public Shared Sub View(komut As SqlCommand, grid As GridControl)
            grid.DataSource = Datatable(komut)
        End Sub
    End Class

End Namespace

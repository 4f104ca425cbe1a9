' Base of the three grid user controls: keeps the filters in ViewState and lists the
' pending applications of one product table afresh each time it is shown, postbacks included.
Public Class PendingGrid
    Inherits UserControl

    Protected WithEvents uxGrid As GridView
    Private ReadOnly table As String

    Protected Sub New(ByVal table As String)
        Me.table = table
    End Sub

    ' Statuses as one comma-separated string, e.g. "1,2,3".
    Protected Property Status() As String
        Get
            Return CStr(ViewState("Status"))
        End Get
        Set(ByVal value As String)
            ViewState("Status") = value
        End Set
    End Property

    Protected Sub Page_PreRender(ByVal sender As Object, ByVal e As EventArgs) Handles Me.PreRender
        Try
            Using cn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("TradeFinance").ConnectionString), _
                  cmd As New NpgsqlCommand("SELECT Id, Applicant, Currency, Amount, Status FROM " & table & " WHERE Status = ANY(@Status)", cn)
                cmd.Parameters.AddWithValue("Status", Array.ConvertAll(Status.Split(","c), AddressOf Integer.Parse))
                If ViewState("IsImport") IsNot Nothing Then
                    cmd.CommandText &= " AND IsImport = @IsImport"
                    cmd.Parameters.AddWithValue("IsImport", ViewState("IsImport"))
                End If
                cmd.CommandText &= " ORDER BY Id"
                Dim rows As New DataTable()
                Using adapter As New NpgsqlDataAdapter(cmd)
                    adapter.Fill(rows)
                End Using
                uxGrid.DataSource = rows
                uxGrid.DataBind()
            End Using
        Catch ex As Exception
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class

' Lets the user switch a multiview between pending LC, SG and BG grids by checking uxLC, uxSG or
' uxBG. The first request sets each grid's status filter and opens the LC view, and each handler
' changes the view only when its own control becomes checked.
Imports System.Web.UI

Partial Public Class PendingLC
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not Page.IsPostBack Then
                ' Filters are set only on the first request, not on postbacks, and every grid gets
                ' the same comma-separated status list.
                uxTFGLCPendig.LCStatus = "1,2,3"
                uxTFGLCPendig.IsImport = True
                uxTradeFinanceSGGrid.SGStatus = "1,2,3"
                uxTradeFinanceBGGrid.BGStatus = "1,2,3"
                ' Checking uxLC keeps the selection in step with the LC view opened next.
                uxLC.Checked = True
                uxPendingMultiview.SetActiveView(uxLCPendingView)
            End If
        Catch ex As Exception
            ' Any error is shown to the user as a message rather than failing the request.
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Sub uxSG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxSG.CheckedChanged
        Try
            If uxSG.Checked Then
                uxPendingMultiview.SetActiveView(uxSGPendingView)
            End If
        Catch ex As Exception
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Sub uxLC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxLC.CheckedChanged
        Try
            If uxLC.Checked Then
                uxPendingMultiview.SetActiveView(uxLCPendingView)
            End If
        Catch ex As Exception
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected Sub uxBG_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBG.CheckedChanged
        Try
            If uxBG.Checked Then
                uxPendingMultiview.SetActiveView(uxBGPendingView)
            End If
        Catch ex As Exception
            Pelravia.UserControls.MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class

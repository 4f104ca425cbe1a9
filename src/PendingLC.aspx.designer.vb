Partial Public Class PendingLC

    '''<summary>
    '''uxLC control.
    '''</summary>
    Protected WithEvents uxLC As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxSG control.
    '''</summary>
    Protected WithEvents uxSG As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxBG control.
    '''</summary>
    Protected WithEvents uxBG As Global.System.Web.UI.WebControls.RadioButton

    '''<summary>
    '''uxTFGLCPendig control.
    '''</summary>
    Protected WithEvents uxTFGLCPendig As Global.UserControls_TradeFinanceGrid

    '''<summary>
    '''uxLCPendingView control.
    '''</summary>
    Protected WithEvents uxLCPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxTradeFinanceSGGrid control.
    '''</summary>
    Protected WithEvents uxTradeFinanceSGGrid As Global.UserControls_TradeFinanceSGGrid

    '''<summary>
    '''uxSGPendingView control.
    '''</summary>
    Protected WithEvents uxSGPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxTradeFinanceBGGrid control.
    '''</summary>
    Protected WithEvents uxTradeFinanceBGGrid As Global.UserControls_TradeFinanceBGGrid

    '''<summary>
    '''uxBGPendingView control.
    '''</summary>
    Protected WithEvents uxBGPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxPendingMultiview control.
    '''</summary>
    Protected WithEvents uxPendingMultiview As Global.System.Web.UI.WebControls.MultiView

End Class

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
    Protected WithEvents uxTFGLCPendig As Global.ASP.usercontrols_tradefinancegrid_ascx

    '''<summary>
    '''uxLCPendingView control.
    '''</summary>
    Protected WithEvents uxLCPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxTradeFinanceSGGrid control.
    '''</summary>
    Protected WithEvents uxTradeFinanceSGGrid As Global.ASP.usercontrols_tradefinancesggrid_ascx

    '''<summary>
    '''uxSGPendingView control.
    '''</summary>
    Protected WithEvents uxSGPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxTradeFinanceBGGrid control.
    '''</summary>
    Protected WithEvents uxTradeFinanceBGGrid As Global.ASP.usercontrols_tradefinancebggrid_ascx

    '''<summary>
    '''uxBGPendingView control.
    '''</summary>
    Protected WithEvents uxBGPendingView As Global.System.Web.UI.WebControls.View

    '''<summary>
    '''uxPendingMultiview control.
    '''</summary>
    Protected WithEvents uxPendingMultiview As Global.System.Web.UI.WebControls.MultiView

End Class

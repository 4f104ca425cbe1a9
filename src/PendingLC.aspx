<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/HelpDesk.master" AutoEventWireup="false"
    Theme="bank_theme1" CodeBehind="PendingLC.aspx.vb" Inherits="PendingLC" %>

<%@ Register Src="~/UserControls/TradeFinanceGrid.ascx" TagName="TradeFinanceGrid"
    TagPrefix="uc1" %>
<%@ Register Src="~/UserControls/TradeFinanceSGGrid.ascx" TagName="TradeFinanceSGGrid"
    TagPrefix="uc2" %>
<%@ Register Src="~/UserControls/TradeFinanceBGGrid.ascx" TagName="TradeFinanceBGGrid"
    TagPrefix="uc3" %>
<asp:Content ID="Content1" ContentPlaceHolderID="CPH_HelpDesk" runat="server">
    <div class="HeaderDiv">
        <table>
            <tr>
                <td>
                    <asp:RadioButton ID="uxLC" runat="server" Text="Letter Of Credit" GroupName="Product"
                        AutoPostBack="True" />
                </td>
                <td>
                    <asp:RadioButton ID="uxSG" runat="server" Text="Shipping Guarantee" GroupName="Product"
                        AutoPostBack="True" />
                </td>
                <td>
                    <asp:RadioButton ID="uxBG" runat="server" Text="Bank Guarantee" GroupName="Product"
                        AutoPostBack="True" />
                </td>
            </tr>
        </table>
    </div>
    <asp:MultiView ID="uxPendingMultiview" runat="server">
        <asp:View ID="uxLCPendingView" runat="server">
            <table border="0" cellpadding="0" cellspacing="0" width="100%">
                <tr>
                    <td>
                        <fieldset><legend>Letter Of Credit Applications</legend>
                            <uc1:TradeFinanceGrid ID="uxTFGLCPendig" runat="server" />
                            
                        </fieldset>
                    </td>
                </tr>
                
              
            </table>
        </asp:View>
        <asp:View ID="uxSGPendingView" runat="server">
            <table border="0" cellpadding="0" cellspacing="0" width="100%">
                <tr>
                    <td>
                         <fieldset><legend class="large">Shipping Guarranttee Applications</legend>
                           
                             <uc2:TradeFinanceSGGrid ID="uxTradeFinanceSGGrid" runat="server" />
                           </fieldset>
                    </td>
                </tr>
              
            </table>
        </asp:View>
        <asp:View ID="uxBGPendingView" runat="server">
            <table border="0" cellpadding="0" cellspacing="0" width="100%">
                <tr>
                    <td>
                         <fieldset><legend>Bank Guarranttee Applications</legend>
                           
              
                             <uc3:TradeFinanceBGGrid ID="uxTradeFinanceBGGrid" runat="server" />
                           
              
                           </fieldset>
                    </td>
                </tr>
              
            </table>
        </asp:View>
        
    </asp:MultiView>
    <script type="text/javascript">
         var _bgpage="BG/BGApplication.aspx?"
         var _sgpage="SG/SGApplication.aspx?"
         var _page="LCApplication.aspx?IsImport=1"

    </script>

</asp:Content>

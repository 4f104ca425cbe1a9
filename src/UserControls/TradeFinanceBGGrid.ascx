<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="TradeFinanceBGGrid.ascx.vb" Inherits="UserControls_TradeFinanceBGGrid" %>
<asp:GridView ID="uxGrid" runat="server" EmptyDataText="No pending applications." />

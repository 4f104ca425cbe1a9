<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="TradeFinanceSGGrid.ascx.vb" Inherits="UserControls_TradeFinanceSGGrid" %>
<asp:GridView ID="uxGrid" runat="server" EmptyDataText="No pending applications." />

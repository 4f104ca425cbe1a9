<%@ Control Language="VB" AutoEventWireup="false" CodeBehind="TradeFinanceGrid.ascx.vb" Inherits="UserControls_TradeFinanceGrid" %>
<asp:GridView ID="uxGrid" runat="server" EmptyDataText="No pending applications." />

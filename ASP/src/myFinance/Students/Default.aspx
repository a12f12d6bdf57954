<%@ Page Language="VB" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="myFinance_Students_Default" Title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <ul class="actions">
        <li><a href="/velveRia/myFinance/Students/BalanceDetails.aspx">Balance Details</a></li>
        <li><a href="/velveRia/myFinance/Students/CheckBalance.aspx">Check Balance</a></li>
        <li><a href="/velveRia/myFinance/Students/GroupAdditionalBill.aspx">Group Additional Bill</a></li>
        <li><a href="/velveRia/myFinance/Students/impBalance.aspx">Imp Balance</a></li>
        <li><a href="/velveRia/myFinance/Students/PayFees.aspx">Pay Fees</a></li>
        <li><a href="/velveRia/myFinance/Students/ReprintReceipt.aspx">Reprint Receipt</a></li>
        <li><a href="/velveRia/myFinance/Students/ReversePmt.aspx">Reverse Pmt</a></li>
        <li><a href="/velveRia/myFinance/Students/Scholarsp.aspx">Scholarsp</a></li>
        <li><a href="/velveRia/myFinance/Students/Search.aspx">Search</a></li>
        <li><a href="/velveRia/myFinance/Students/StudentBills.aspx">Student Bills</a></li>
        <li><a href="/velveRia/myFinance/Students/ValidatePermit.aspx">Validate Permit</a></li>
    </ul>
</asp:Content>

<%@ Page Language="VB" MasterPageFile="~/myFinance/Finance.master" CodeBehind="Default.aspx.vb" Inherits="myFinance_Default" title="Untitled Page" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
       <p style="text-align: center; font-weight: bold; font-variant: small-caps; color: #800080;
        font-size: medium;"><%= "WELCOME TO " + HttpContext.Current.Profile.GetPropertyValue(CType(HttpContext.Current.Profile("SchoolDomain"), String) + "_" + "CurrentSession") + " ACADEMIC SESSION==>" + _
        "Term:" + HttpContext.Current.Profile.GetPropertyValue(CType(HttpContext.Current.Profile("SchoolDomain"), String) + "_" + "CurrentTerm") + ": " + _
        "Date:" + "" + String.Format("{0: ddd, d. MMMM (yyyy)}", Date.Now)%></p>

</asp:Content>

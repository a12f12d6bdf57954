<%@ Page Title="myRecords: Add Student" Language="VB" MasterPageFile="~/myRecords/iRecord.master" EnableEventValidation="false"
    AutoEventWireup="true" CodeBehind="HealthStatus.aspx.vb" Inherits="myRecords_Students_HealthStatus" %>

<asp:content ID="Content2" runat="server" ContentPlaceHolderID="HeadContent">
    <title>Add Student</title>
</asp:content>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">    
    <script type="text/javascript">
    function <%=Me.ClientID %>menuClick(lnk) {
        var hdn = document.getElementById('<%=Me.hdnContactID.ClientID %>');
        if (hdn.value == "") {
            return false;
        }
    }
    </script>
    
    <asp:HiddenField ID="hdnStudentID" runat="server" />
    <asp:HiddenField ID="hdnContactID" runat="server" />
    
    <div id="SubHeader">
        <div class="clr"></div>
        <div class="MenuNav">
            <asp:HyperLink ID="hplGuadian" runat="server"></asp:HyperLink>
            <asp:HyperLink ID="hplEmergency" runat="server"></asp:HyperLink>
            <asp:HyperLink ID="hplHealthStatus" runat="server"></asp:HyperLink>
            <asp:HyperLink ID="hplPhoto" runat="server"></asp:HyperLink>
            <span>Academic Info</span>
        </div>
    </div>
    <br />
    
    <asp:Panel ID="pnlNav" runat="server">
    <div id="SubHeader">
        <div class="clr"></div>
        <div class="MenuNav">
            <span>Academic Info</span>
        </div>
    </div>
    <br />
    </asp:Panel>

    <h2>Health Status</h2>
    <fieldset class="adminform">
    <table cellspacing="0" cellpadding="0" width="100%">        
        <tr>
            <td class="key">Disabilities<span class="star">&nbsp;*</span></td>
            <td><asp:TextBox ID="txtDisabilities" runat="server" /></td> 
        </tr>
        <tr>
            <td class="key">Blood Group</td>
            <td><asp:TextBox ID="txtBloodGroup" runat="server" /></td>
        </tr>
        <tr>
            <td class="key" style="vertical-align:top">Special Needs<span class="star">&nbsp;*</span></td>
            <td><asp:TextBox ID="txtSpecialNeeds" TextMode="MultiLine" Width="500" Height="100" runat="server" /></td>
        </tr>
        <tr>
            <td ><b>Field are marked with asterisk ( * ) are required.</b></td>
            <td align="center">                
                <asp:Button ID="btnPrev" Text="Previous" CssClass="button" OnClick="btnPrev_Click" CausesValidation="false" runat="server" />
                <asp:Button ID="btnSubmit" Text="Next" CssClass="button" OnClick="btnSubmit_Click" runat="server" />
            </td>
        </tr>                   
    </table>
    </fieldset>
</asp:Content>

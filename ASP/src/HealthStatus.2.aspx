<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="myRecords/Students/HealthStatus.aspx.vb" Inherits="myRecords_Students_HealthStatus" title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <asp:HiddenField ID="hdnStudentID" runat="server" />
    <asp:HiddenField ID="hdnContactID" runat="server" />
       <asp:Panel ID="pnlNav" runat="server">
    <table class="adminlist"><thead>
                               <tr>
                <td><asp:HyperLink ID="hplGuadian" runat="server" NavigateUrl="#">Student Demography</asp:HyperLink></td>
                <td>|</td>
                <td><asp:HyperLink ID="hplEmergency" runat="server" NavigateUrl="#">Guadian Info</asp:HyperLink></td>
                <td>|</td>
                <td><asp:HyperLink ID="hplHealthStatus" runat="server" NavigateUrl="#">Academic Info</asp:HyperLink></td>
                <td>|</td>
                <td><asp:HyperLink ID="hplPhoto" runat="server" NavigateUrl="#">Photo</asp:HyperLink></td>               
                </tr>           
      </thead>
   </table>
   <p>&nbsp;</p>
    </asp:Panel>
    <div class="componentheading">Health Status Info</div>
    <table class="admintable">
        <tr>
            <td>Disabilites if Any</td>
            <td colspan="4">
                <asp:TextBox ID="txtDisabilities" runat="server" TextMode="MultiLine" 
                    Height="36px" Width="200px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Blood group:</td>
            <td colspan="4">
                <asp:TextBox ID="txtBloodGroup" runat="server" Width="100px"></asp:TextBox>
            </td>
        </tr>       
        <tr>
            <td>Allergies/Special Needs:</td>
            <td colspan="4">
                <asp:TextBox ID="txtSpecialNeeds" runat="server" TextMode="MultiLine" 
                    Height="50px" Width="200px"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td align="center" colspan="5">
            <asp:Button ID="btnPrev" runat="server" CssClass="button" Text="Previous" OnClick="btnPrev_Click" />
            <asp:Button ID="btnSubmit" runat="server" CssClass="button" Text="Next" OnClick="btnSubmit_Click" />
            </td>
        </tr>
    </table>
</asp:Content>

<%@ Page  Language="vb" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true" CodeBehind="Scholarships.aspx.vb" Inherits="myFinance_Setups_Scholarships" Title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>


<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Scholarship Setup"></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lblName" runat="server" Text="Scholarship Name"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtName" runat="server" Width="300px"></asp:TextBox>                    
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtName"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblSponsor" runat="server" Text="Sponsored By"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtSponsor" runat="server" Width="300px"></asp:TextBox>                    
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtSponsor"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>         
             <tr>
                <td><asp:Label ID="lblSponsorAddress" runat="server" Text="Sponsor Address"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtSponsorAddress" runat="server" Width="300px"></asp:TextBox>                  
               </td>
            </tr> 
            <tr>
                <td><asp:Label ID="lblDescr" runat="server" Text="Description"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtDescr" runat="server" Width="300px"></asp:TextBox>                  
                    <asp:Button ID="btnSave" runat="server"  Text="Save" CssClass="button" ValidationGroup="Validator" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="ScholarshipID"
        OnRowDeleting="grd_Delete" OnRowCreated="grd_OnRow">
        <Columns>
            <asp:BoundField DataField="Name" HeaderText="Scholarship Name" />
            <asp:BoundField DataField="Sponsor" HeaderText="Sponsored By" />
            <asp:BoundField DataField="SponsorAddress" HeaderText="Sponsor Address" />
            <asp:BoundField DataField="Descr" HeaderText="Description" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    
                <a href="Scholarships.aspx?sID=<%# Convert.ToString(Eval("SchoolID"))%>&ID=<%# Convert.ToString(Eval("ScholarshipID"))%>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')"
                         CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>

</asp:Content>

<%@ Page MaintainScrollPositionOnPostBack="True" Title="Untitled Page" Language="VB" MasterPageFile="~/myTeacher/iTeacher.master" AutoEventWireup="true" CodeBehind="AutoAssessment.aspx.vb" Inherits="myTeacher_Classes_AutoAssessment" %>

<%@ Import Namespace="System.Data" %>
<%@ Import Namespace="System.Web.UI" %>
<%@ Import Namespace="System.Web.UI.WebControls" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<div class="componentheading">
Upload Filled Class Assessment Template
</div>
<asp:HiddenField ID="hdnStudentID" runat="server" />
<asp:HiddenField ID="hdnClassID" runat="server" />
<div>
<asp:Panel ID="pnlError" runat="server" Visible="False">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="False"></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    
    <table>
    <tr><td>
    <asp:FileUpload ID="fuAssessment" runat="server" Width="230px" />
                <asp:Button ID="btnLoad" runat="server" Text="Upload" 
            CssClass="button" onclick="btnLoad_Click" />
    </td></tr>
    
    </table>
<asp:Panel ID="pnlClassDetails" runat="server" Visible="False">
<table>               

  <tr>
                    <td><asp:Label ID="Label2" runat="server" Text="Class:"></asp:Label></td>
                    <td>
                        <asp:TextBox ID="txtClass" runat="server" Width="200px" ReadOnly="True"></asp:TextBox>                        
                    </td>
                </tr>  
                <tr>
                    <td><asp:Label ID="Label1" runat="server" Text="Subject:"></asp:Label></td>
                    <td>
                        <asp:TextBox ID="txtSubject" runat="server" Width="200px" ReadOnly="True"></asp:TextBox>                        
                    </td>
                </tr>  
                 <tr>
                    <td><asp:Label ID="Label3" runat="server" Text="Teacher:"></asp:Label></td>
                    <td>
                        <asp:TextBox ID="txtTeacherName" runat="server" Width="200px" ReadOnly="True"></asp:TextBox>                        
                    </td>
                </tr>                      
           
<tr>
<td>Current Academic Year</td>
<td>
<asp:TextBox ID="txtAccYear" runat="server" Width="100px" ReadOnly="True"></asp:TextBox>                        
</td>
</tr>
<tr>
<td>Current Term</td>
<td>
<asp:TextBox ID="txtTerm" runat="server" Width="150px" ReadOnly="True"></asp:TextBox>                        
</td>
</tr> 
</table>
<p></p>
<table>
<tr>

<td align="center">
<asp:Button ID="btnContinue" runat="server" Text="Validate" CssClass="button" 
        onclick="btnContinue_Click" ValidationGroup="Validator" />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;
    <asp:Button ID="btnConfirm" runat="server" CssClass="button" 
        OnClientClick="return confirm('Sure you have confirmed all marks(All Score Types)? Confirmed marks cannot be modified!')" 
        Text="[ Marks Confirmed ]" Visible="False" onclick="btnConfirm_Click" />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;
<input type="button" value="Cancel" onclick="self.location='AutoMain.aspx'" class="button" />
</td>
</tr>
</table>
<div style="overflow:scroll; width:700px; height:500px">
<asp:GridView ID="grd" runat="server" AllowPaging="True" 
        AutoGenerateColumns="True" DataKeyNames="StudentID" PageSize="25" 
        onpageindexchanging="grd_PageIndexChanging">
        <Columns>
            <asp:TemplateField HeaderText="No">
                <ItemTemplate>
                   <%# Container.DataItemIndex + 1 %>
                </ItemTemplate>
            </asp:TemplateField>             
        </Columns>
    </asp:GridView>
</div>
</asp:Panel>

</div>
</asp:Content>

<%@ Control Language="VB" AutoEventWireup="true" CodeBehind="sPassTable.ascx.vb" Inherits="Controls_sPassTable" %>
<asp:HiddenField ID="hdnStudentID" runat="server" />
<asp:FormView ID="fmViewPassport" runat="server" CellPadding="0"  BorderWidth="0px" 
	DataSourceID="ObjectDataSource1">
			<ItemTemplate>
					<table border="0" cellpadding="0" cellspacing="0">
						<tr>
							<td><a href='#'>
								<img src="/velveRia/PhotoHandler.ashx?StudentID=<%#Eval("GetCurrent")%>&Size=M" style="border:4px solid white" alt='Photo of <%#Eval("GetCurrent")%>' /></a></td>
						</tr>
					</table>
					<hr />
				</ItemTemplate>
		</asp:FormView>
<asp:ObjectDataSource ID="ObjectDataSource1" runat="server" 
	OldValuesParameterFormatString="original_{0}" SelectMethod="GetCurrentPic" 
	TypeName="VelveRia.Classes.Utilities.GetUser">
	<SelectParameters>
		<asp:ControlParameter ControlID="hdnStudentID" Name="picID" PropertyName="Value" 
			Type="String" />
	</SelectParameters>
</asp:ObjectDataSource>

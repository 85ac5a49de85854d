<%@ Page Title="Review place" MasterPageFile="~/site.2.Master" AutoEventWireup="false" CodeBehind="ReviewAndApprove.aspx.vb" Inherits="Allevel.ReviewAndApprove" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Review place</h2>
    <p>Id: <asp:Label ID="LabelId" runat="server" /></p>
    <p>Name: <asp:Label ID="LabelName" runat="server" /></p>
    <p>Phone: <asp:Label ID="LabelPhone" runat="server" /></p>
    <p>Type: <asp:Label ID="LabelType" runat="server" /></p>
    <p>City: <asp:Label ID="LabelCity" runat="server" /></p>
    <p>Latitude: <asp:Label ID="LabelLat" runat="server" /></p>
    <p>Longitude: <asp:Label ID="LabelLong" runat="server" /></p>
    <p>Description: <asp:Label ID="LabelDescription" runat="server" /></p>
    <p>User: <asp:Label ID="LabelUser" runat="server" /></p>
    <p>Approved: <asp:Label ID="LabelApproved" runat="server" /></p>
    <p>Created: <asp:Label ID="LabelCreation" runat="server" /></p>
    <asp:LinkButton ID="linkApprove" runat="server" Text="Approve" OnCommand="linkApprove_Command" />
    <asp:SqlDataSource ID="SqlDataSourceSearch" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT p.p_id, p.p_latitude, p.p_longitude, p.p_type, p.p_phoneNumber, c.c_name, p.p_name, p.description, COALESCE(p.SysUser_fkey, '') AS SysUser_fkey, p.approved, p.creation_date FROM places p JOIN cities c ON c.c_id = p.p_city WHERE p.p_id = @id">
        <SelectParameters>
            <asp:QueryStringParameter Name="id" QueryStringField="id" />
        </SelectParameters>
    </asp:SqlDataSource>
    <asp:SqlDataSource ID="sdsApprove" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        UpdateCommand="UPDATE places SET approved = 1 WHERE p_id = @id">
        <UpdateParameters>
            <asp:QueryStringParameter Name="id" QueryStringField="id" />
        </UpdateParameters>
    </asp:SqlDataSource>
</asp:Content>

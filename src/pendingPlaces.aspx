<%@ Page Title="Pending places" MasterPageFile="~/site.2.Master" AutoEventWireup="false" CodeBehind="pendingPlaces.aspx.vb" Inherits="Allevel.pendingPlaces" %>

<asp:Content ContentPlaceHolderID="ContentPlaceHolder1" runat="server">
    <h2>Pending places</h2>
    <asp:GridView ID="gvPlaces" runat="server" DataSourceID="sdsPlaces" AutoGenerateColumns="false">
        <Columns>
            <asp:BoundField DataField="p_id" HeaderText="Id" />
            <asp:BoundField DataField="p_name" HeaderText="Name" />
            <asp:BoundField DataField="p_phoneNumber" HeaderText="Phone" />
            <asp:BoundField DataField="c_name" HeaderText="City" />
            <asp:BoundField DataField="creation_date" HeaderText="Created" />
            <asp:HyperLinkField DataNavigateUrlFields="p_id" DataNavigateUrlFormatString="ReviewAndApprove.aspx?id={0}" Text="Review" />
        </Columns>
    </asp:GridView>
    <asp:SqlDataSource ID="sdsPlaces" runat="server" ConnectionString="<%$ ConnectionStrings:allevel %>" ProviderName="<%$ ConnectionStrings:allevel.ProviderName %>"
        SelectCommand="SELECT p.p_id, p.p_name, p.p_phoneNumber, c.c_name, p.creation_date FROM places p JOIN cities c ON c.c_id = p.p_city WHERE p.approved = 0" />
</asp:Content>

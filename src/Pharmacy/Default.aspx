<%@ Page MasterPageFile="~/Pharmacy/PharmacyHome.master" %>
<asp:Content ContentPlaceHolderID="Masterhead" runat="server">
    <title>Pharmacy billing</title>
</asp:Content>
<asp:Content ContentPlaceHolderID="DoctorContentPlaceHolder" runat="server">
    <p>Choose a billing screen from the menu.</p>
</asp:Content>

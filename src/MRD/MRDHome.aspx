<%@ Page Title="" Language="VB" MasterPageFile="~/MRD/MRDMaster.master" AutoEventWireup="false"
    Inherits="MRD_MRDHome" CodeBehind="MRDHome.aspx.vb" %>

<%@ Register Src="~/UIComponents/ToolBar.ascx" TagPrefix="uc1" TagName="ToolBar" %>
<%@ Register Src="~/UIComponents/Alerts.ascx" TagPrefix="uc1" TagName="Alerts" %>
<asp:Content ID="PHDoctorHeader" ContentPlaceHolderID="Masterhead" runat="server">
    <%= Session("UserCode") %>';

                var MHCode = '<%= Session("HoCode") %>
    <%= HttpUtility.JavaScriptStringEncode(Request("PRSERVICE")) %>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="DoctorContentPlaceHolder" runat="server">
    <div id="divErrorMessage">
    </div>
    <div id="div1" class="divNormalMessage" style="display: none">
    </div>
    <input type="hidden" id="hdnModule" runat="server" value="DD" />
    <input type="radio" id="OptOP" name="OptOP" runat="server" checked /><label for="OptOP"
                    style="font-size: 14px; color: black; font-weight: bold; position: relative;
                    top: -2px; padding-right: 12px; cursor: pointer;">OP</label>
                <input type="radio" id="OptIP" name="OptOP" runat="server" /><label for="OptIP" style="font-size: 14px;
                    color: black; font-weight: bold; position: relative; top: -2px; cursor: pointer;">IP</label>
            </div>
            <asp:UpdatePanel ID="UpdatePanel2" runat="server">
        <Triggers>
            <asp:AsyncPostBackTrigger ControlID="btnSearch" EventName="ServerClick" />
            <asp:AsyncPostBackTrigger ControlID="btnClear" EventName="ServerClick" />
        </Triggers>
        <ContentTemplate>
                    <div id="AppSearch" runat="server" style="width:100%;box-sizing:border-box;">
                        
                        <div style="width: 75%;">
                            <select id="selFilterCrit" runat="server" style="position: absolute; margin-top: -35px;
                                left: 145px; display: none;">
                                <option value="S">Start With</option>
                                <option value="C">Contains</option>
                                <option value="E">Exact</option>
                            </select>
                            <input name="txtPatientID" type="text" id="txtSearchPatientID" onkeypress="return ValidAlphabet(event);"
                                pasteable runat="server" maxlength="10" placeholder="PatientID" class="AppSearchText"
                                style="width: 25%" />
                            <input type="text" id="txtSearchFullName" onkeypress="return ValidAlphabet(event);"
                                runat="server" maxlength="40" placeholder="Patient Name" class="AppSearchText"
                                style="width: 25%;
                                margin-top: 3px;" />
                            <input name="txtSearchMobile" type="text" id="txtSearchMobile" onkeypress="return numPlusOnly(event);"
                                runat="server" maxlength="25" placeholder="Mobile" class="AppSearchText" style="width: 25%" />
                            <input type="text" id="txtDoctor" runat="server" placeholder="Doctor" class="AppSearchText clsDictList "
                                maxlength="30" style="width: 25%; margin-top: 3px; text-transform: uppercase;
                                display: none" />
                            <input type="text" id="txtSearchGender" runat="server" onkeypress="return ValidAlphabet(event);"
                                placeholder="M/F/T/O" class="AppSearchText" maxlength="1" style="width: 6%; margin-top: 3px;
                                text-transform: uppercase;" />
                            <input type="text" id="txtSearchDOB" runat="server" maxlength="10" placeholder="DOB [dd/mm/yyyy]"
                                class="AppSearchText" style="width: 25%; margin-top: 3px;" />
                            <input type="text" id="txtSearchEmail" runat="server" placeholder="Email" class="AppSearchText"
                                maxlength="70" style="width: 25%; margin-top: 3px;" />
                            <input type="text" id="txtSearchNationality" runat="server" onkeypress="return alphabetOnly(event);"
                                maxlength="20" placeholder="Nationality" class="AppSearchText" style="width: 25%;
                                margin-top: 3px;" />
                            <input type="text" id="txtMRDNo" onkeypress="return ValidAlphabet(event);"
                                pasteable runat="server" maxlength="20" placeholder="MRD Serial #" class="AppSearchText"
                                style="width: 10%;
                                margin-top: 3px;" />
                            <button type="submit" id="btnSearch" accesskey="R" runat="server"
                                class="NewButton" style="margin-top: 10px;
                                width: 100px;height:30px; margin-left: 15px;float: left;">
                          Search[Alt+R]</button>
                            <button type="button" id="btnClear" accesskey="C" runat="server"
                                class="NewButton" style="margin-top:10px;
                                width: 100px;height:30px; margin-left: 15px; font-size: 12px;float: left;">
                                Clear[Alt+C]</button>
                        </div>
                        
                    </div>
                    <asp:UpdateProgress ID="divLoadMessage" runat="server">
                        <ProgressTemplate>
                            <div class="divLoadStatus">
                                Processing.. Please Wait...</div>
                        </ProgressTemplate>
                    </asp:UpdateProgress>
                    <div id="divMessage" class="divLoadStatus" style="display: none">
                    </div>
                    
                    <div id="SearchListDiv" runat="server" style="height: 400px;width:auto;margin-top:4px;">
                        
                        <asp:GridView ID="grdPatients" runat="server" ShowHeaderWhenEmpty="true" CssClass="CommonTable dataTable" AllowSorting="true" AutoGenerateColumns="false" PageSize="12"
                             BorderStyle="None" ViewStateMode="Enabled" CellPadding="0" AllowPaging="true" GridLines="None"
                            Width="100%">
                            <AlternatingRowStyle CssClass="" />
                            <RowStyle CssClass="" />
                            <HeaderStyle CssClass="" />
                            <PagerSettings Mode="NumericFirstLast" FirstPageText="First"
                                NextPageText="Next" PreviousPageText="Prev." LastPageText="Last" />
                            <PagerStyle CssClass="pgr" />
                            <Columns>
                                <asp:BoundField  DataField="PtNo" HeaderText="Patient ID" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField DataField="PTC_MRDSERNO" HeaderText="MRD No" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:TemplateField  HeaderText="Patient Name">
                                    <ItemTemplate>
                                                <img id="imgPatient" class="PLink" style="width: 20px;" src='<%# IIf(Eval("PTPHOTO").ToString() = "", "../Img/nophoto.png", Eval("Photo") & Eval("PTPHOTO")) %>'
                                                    data-ptno='<%# Eval("PtNo") %>'  />
                                                <asp:Label ID="lblPatientName" class="spnPatientName" runat="server" Text='<%# Eval("Salutation").ToString() + " " & Eval("PtFullName") %>'></asp:Label>
                                            </ItemTemplate>
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left" CssClass="PInfoTd"></ItemStyle>
                                </asp:TemplateField>
                                <asp:BoundField DataField="PtGender" HeaderText="Gender" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField DataField="PtAge" HeaderText="Age" HeaderStyle-HorizontalAlign="Left" ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField DataField="PtMobile" HeaderText="Mobile No"  HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField DataField="PtEmail" HeaderText="Email" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField  DataField="PtNationality" HeaderText="Nationality" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:TemplateField HeaderText="" Visible="false">
                                    <ItemTemplate>
                                                <img id="imgs" class="ssMenuDet" style="width: 20px;" src="../img/MenuSelector.png"
                                                    title="Select Menu" data-ptno='<%#Eval("PtNo") %>' />
                                            </ItemTemplate>
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left" CssClass="ssMenu"></ItemStyle>
                                </asp:TemplateField>
                                <asp:BoundField DataField="Vsc_Slno" HeaderText="" HeaderStyle-HorizontalAlign="Left" Visible="false" ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:BoundField  DataField="ptc_ipnumber" HeaderText="IP No" HeaderStyle-HorizontalAlign="Left"   ItemStyle-HorizontalAlign="Left">
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:BoundField>
                                <asp:TemplateField ItemStyle-CssClass="hiding">
                                    <ItemTemplate>                                           
                                            <input type="button" id="BtnPR" runat="server" value="Medical Record" class="NewButton" title="View medical record" data-ptno='<%#Eval("PtNo") %>' />
                                        </ItemTemplate>
                                    <HeaderStyle HorizontalAlign="Left"></HeaderStyle>
                                    <ItemStyle HorizontalAlign="Left"></ItemStyle>
                                </asp:TemplateField>
                            </Columns>
                        </asp:GridView>
                    
                    <input type="hidden" id="hdnPtno" runat="server" />
                    <input type="hidden" id="hdnDoCode" runat="server" enableviewstate="false" />
                    </div>
                </ContentTemplate>
    </asp:UpdatePanel>
    <input type="hidden" id="hidHeight" runat="server" />
</asp:Content>

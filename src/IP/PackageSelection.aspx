<%@ Page Language="VB" AutoEventWireup="false" CodeBehind="PackageSelection.aspx.vb" Inherits="IP_PackageSelection" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">
<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">
    <meta content="width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0" name="viewport" />
    <title>IP - Easy to Use Web EMR for your clinical requirements.</title>
    <link rel="shortcut icon" href="../Img/favicon.ico" />
    <link href="../css/FDStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../css/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <link href="../css/NSStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/jquery.datetimepicker.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" />
    <link href="../CSS/EMRStyle.css" rel="stylesheet" type="text/css" />
    <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
    <style>
        .alternateColor {
            background-color: #BEE8E3;
        }

        .style {
            font-weight: bold;
        }

        #lblcashheading {
            border-bottom: 0px solid red !important;
        }

        #lblcashtotal {
            border-top: 0px solid red !important;
        }

        .speclist {
            float: left;
            width: 24%;
        }

        .style3 {
            width: 180px;
        }

        .PkcDesc {
            position: relative;
            height: 100%;
            width: 100%;
            display: block;
            line-height: 22px;
            font-size: 16px;
            font-weight: bold;
            white-space: pre-wrap;
            word-wrap: break-word;
            margin-bottom: 15px;
        }

        .ProTable {
            width: 100%;
            border-collapse: collapse;
            font-family: Arial;
            border: 1px solid Gray;
            font-size: 14px;
            color: #000;
            text-transform: capitalize;
            padding-right: 4px;
        }

            .ProTable thead tr th {
                background-color: #3366FF;
                border: 1px solid Gray;
            }

            .ProTable tr td {
                border: 1px solid Gray;
                background-color: #E3E3E3;
            }

            .ProTable tbody tr:nth-child(odd) {
                background-color: #C7FF8F;
                float: none;
            }
    </style>
    <script type="text/javascript" src="../jQuery/jquery.min.js"></script>
    <script type="text/javascript" language="javascript">
        $(document).ready(function () {
            $('body').on('keydown', '#txtPackName', '', function (event) {
                if (event.keyCode == 13) {
                    $('#<%=btSave.ClientID%>').trigger("click");
                }
            });
            $('body').on('keydown', '#txtPatientID', '', function (event) {
                if (event.keyCode == 13) {
                    $('#<%=btnPatientSearch.ClientID%>').trigger("click");
                }
            });
        });
    </script>
    <script type="text/javascript" src="../Script/PackageSelection.js"></script>
    <script type="text/javascript" src="../jQuery/jquery.mask.js"></script>
</head>
<body>
    <form id="form1" runat="server">
    <asp:ScriptManager ID="ScriptManger1" runat="server">
    </asp:ScriptManager>
    <div class="TitleDisplay" id="titile" runat="server">
        Patient Wise Package Selection
        <div id="DivRightCloseButton11">
            <img src="../Img/whiteclose.png" id="btnDialogClose" style="margin-left: -3px;" title="Close">
        </div>
    </div>
    <asp:UpdateProgress ID="UpdateProgess1" runat="server">
        <ProgressTemplate>
            <div class="divLoadStatus">
                Processing.. Please Wait...</div>
        </ProgressTemplate>
    </asp:UpdateProgress>
    <div id="divErrorMessage" style="display: none;">
    </div>
    <asp:UpdatePanel ID="UpdatePanel1" runat="server" UpdateMode="Conditional">
        <ContentTemplate>
            <div id="SummaryDiv" runat="server" style="width: 100%; height: 100%; box-sizing: border-box;">
                <table style="width: 100%; margin-top: 4px;">
                    <tr>
                        <td style="width: 12%;">
                            <span class="spnRefAlone" style="text-align: left;">PatientID</span>
                        </td>
                        <td style="width: 9%; text-align: center">
                            <input name="txtPatientID" autofocus="" type="text" runat="server" id="txtPatientID"
                                tabindex="1" placeholder="PatientID"
                                maxlength="10"
                                class="Mandatory txtwrite"
                                style="width: 35%; font-size: 14px; font-weight: bold; margin-top: 4px;"
                                autocomplete="off" />
                            <asp:Button ID="btnPatientSearch" runat="server" UseSubmitBehavior="false" Style="display: none;" />
                            <asp:Button ID="btnGetDate" runat="server" UseSubmitBehavior="false" Style="display: none;" />
                        </td>
                        <td style="width: 10%; text-align: center">
                            <input type="text" runat="server" id="txtSalutation"
                                class="txtreadonly" style="width: 71px"
                                autocomplete="off" readonly="readonly" />
                            <input type="text" runat="server" id="txtName"
                                class="txtreadonly"
                                style="width: 70%"
                                autocomplete="off" readonly="readonly" />
                        </td>
                        <td style="width: 12%; text-align: right;">
                            <span class="spnRefAlone" style="text-align: left;">Address1</span>
                        </td>
                        <td style="width: 14%; text-align: left;">
                            <input type="text" runat="server" id="txtAddress1"
                                class="txtreadonly"
                                style="width: 91%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td>
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtAddress2"
                                class="txtreadonly"
                                style="width: 91%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td style="width: 12%; text-align: right;">
                            <span class="spnRefAlone" style="text-align: left;">Address3</span>
                        </td>
                        <td style="width: 14%; text-align: left;">
                            <input type="text" runat="server" id="txtAddress3"
                                class="txtreadonly"
                                style="width: 91%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td>
                        </td>
                        <td>
                            <input type="text" runat="server" id="txtAddress4"
                                class="txtreadonly"
                                style="width: 91%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td style="width: 2%;"></td>
                        <td style="width: 6%; text-align: right;">
                            <span class="spnRefAlone">IP No</span>
                        </td>
                        <td style="width: 12%; text-align: left;">
                            <input type="text" runat="server" id="txtIpno"
                                class="txtreadonly"
                                style="width: 84%"
                                autocomplete="off" readonly="readonly" />
                            <input type="hidden" runat="server" id="hidIpno" />
                            <input type="hidden" runat="server" id="hidDecimal" />
                        </td>
                        <td style="width: 2%;"></td>
                        <td style="width: 8%; text-align: right;">
                            <span class="spnRefAlone">Adm Date</span>
                        </td>
                        <td style="width: 12%; text-align: left;">
                            <input type="text" runat="server" id="txtAdmissionDate"
                                class="txtreadonly"
                                style="width: 84%" autocomplete="off" readonly="readonly" />
                            <input type="hidden" runat="server" id="hidDisdate" />
                        </td>
                        <td style="width: 2%;"></td>
                        <td style="width: 4%; text-align: right;">
                            <span class="spnRefAlone">Bed</span>
                        </td>
                        <td style="width: 14%; text-align: left;">
                            <input type="text" runat="server" id="txtBed"
                                class="txtreadonly"
                                style="width: 84%"
                                autocomplete="off" readonly="readonly" />
                        </td>
                        <td style="width: 2%;"></td>
                        <td style="width: 7%; text-align: right;">
                            <span class="spnRefAlone">Room Category</span>
                        </td>
                        <td style="width: 13%; text-align: left;">
                            <input type="text" runat="server" id="txtRoomCategory"
                                class="txtreadonly"
                                style="width: 84%"
                                autocomplete="off" readonly="readonly" />
                        </td>
                        <td style="width: 2%;"></td>
                        <td style="width: 1%; text-align: right;">
                            <span class="spnRefAlone">Age</span>
                        </td>
                        <td style="width: 9%; text-align: left;">
                            <input type="text" runat="server" id="txtAge"
                                class="txtreadonly"
                                style="width: 84%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td style="width: 2%"></td>
                        <td style="width: 5%; text-align: right;">
                            <span class="spnRefAlone">Doctor</span>
                        </td>
                        <td style="width: 15%; text-align: left;">
                            <input type="text" runat="server" id="txtDocAdmitted"
                                class="txtreadonly"
                                style="width: 84%"
                                autocomplete="off"
                                readonly="readonly" />
                        </td>
                        <td style="width: 2%"></td>
                        <td style="width: 4%">
                            <span class="spnRefAlone">Package</span>
                        </td>
                        <td style="width: 26%">
                            <input type="text" runat="server" id="txtPackName"
                                class="txtreadonly"
                                style="width: 95.5%"
                                autocomplete="off" />
                            <asp:HiddenField ID="hidPkcode" runat="server" />
                            <asp:HiddenField ID="hidEdit" runat="server" />
                        </td>
                        <td style="width: 1%"></td>
                        <td style="width: 1%">
                            <span class="spnRefAlone">Amount</span>
                        </td>
                        <td style="width: 6%;">
                            <input type="text" runat="server" id="txtAmount"
                                class="txtreadonly"
                                style="width: 90%; text-align: right"
                                autocomplete="off" readonly="readonly" />
                        </td>
                        <td style="width: 1%"></td>
                        <td style="width: 6%;">
                            <input type="text" runat="server" id="txtStdate"
                                class="txtreadonly"
                                style="width: 90%"
                                autocomplete="off"
                                readonly="readonly"
                                onfocus="javascript:NewCal('txtStdate','ddmmyyyy')" />
                        </td>
                        <td style="width: 1%;"></td>
                        <td style="width: 1%;">
                            <span class="spnRefAlone">Duration</span>
                        </td>
                        <td style="width: 5%;">
                            <input type="text" runat="server" id="txtDuration"
                                class="txtreadonly"
                                style="width: 90%"
                                autocomplete="off"
                                onkeyup="this.value=this.value.replace(/[^0-9]/g,'');" />
                        </td>
                        <td style="width: 1%"></td>
                        <td style="width: 1%;">
                            <span class="spnRefAlone">End Date</span>
                        </td>
                        <td style="width: 6%;">
                            <input type="text" runat="server" id="txtEndDate"
                                class="txtreadonly"
                                style="width: 90%"
                                autocomplete="off" readonly="readonly" />
                        </td>
                        <td style="float: right; padding-right: 4px; width: 8%;">
                            <button class="NewButtonConsoleS" id="btAddPack" type="button" runat="server"
                                title="Add Package" style="cursor: pointer; width: 100px">
                                Add Package
                            </button>
                            <button class="NewButtonConsoleS" id="btClearPack" type="button" runat="server"
                                title="Clear Package Detail" style="cursor: pointer; width: 100px">
                                Clear
                            </button>
                        </td>
                    </tr>
                </table>
                <div>
                    <div>
                        <div>
                            <asp:Label ID="label1" runat="server" Font-Size="12px">Package Details
                            </asp:Label>
                        </div>
                        <div id="DvDataTable" runat="server" style="color: Black; width: 100%; margin-top: -10px;
                            padding-top: 10px; float: left; height: 24%;">
                            <asp:Repeater ID="rptPackage" runat="server">
                                <HeaderTemplate>
                                    <table style="width: 100%; text-align: center;" class="ProTable">
                                        <thead>
                                            <tr>
                                                <th style="width: 5%; text-align: center">S.No
                                                </th>
                                                <th style="width: 40%; text-align: left;">Package Details
                                                </th>
                                                <th style="width: 15%; text-align: right;">Amount
                                                </th>
                                                <th style="width: 15%; text-align: center">Stdate
                                                </th>
                                                <th style="width: 15%; text-align: center">Duration
                                                </th>
                                                <th style="width: 15%; text-align: center">ENDDATE
                                                </th>
                                                <th id="tdEdit" style="width: 5%; height: 15px; text-align: center;">EDIT
                                                </th>
                                                <th id="tdDelete" style="width: 5%; height: 15px; text-align: center">REMOVE
                                                </th>
                                            </tr>
                                        </thead>
                                </HeaderTemplate>
                                <ItemTemplate>
                                    <tr>
                                        <td style="width: 5%; text-align: center">
                                            <%#Container.DataItem("Slno")%>
                                        </td>
                                        <td style="width: 40%;">
                                            <span class="PkcDesc">
                                                <%#Container.DataItem("Pkc_Desc")%>
                                            </span>
                                            <input type="hidden" runat="server" id="hidPkcode" value='<%#Container.DataItem("Pk_Code")%>' />
                                            <input type="hidden" runat="server" id="hidPkcdesc" value='<%#Container.DataItem("Pkc_Desc")%>' />
                                        </td>
                                        <td style="width: 15%; text-align: right">
                                            <input type="hidden" runat="server" id="hidAmount" value='<%#Container.DataItem("Amount")%>' />
                                            <%# Convert.ToString(Iif(hidDecimal.Value = 3, String.Format("{0:f3}", Container.DataItem("Amount")), String.Format("{0:f2}", Container.DataItem("Amount"))))%>
                                        </td>
                                        <td style="width: 15%; text-align: center">
                                            <%#Container.DataItem("StDate")%>
                                            <input type="hidden" runat="server" id="hidStdate" value='<%#Container.DataItem("StDate")%>' />
                                        </td>
                                        <td style="width: 15%; text-align: center">
                                            <%#Container.DataItem("Duration")%>
                                            <input type="hidden" runat="server" id="hidDuration" value='<%#Container.DataItem("Duration")%>' />
                                        </td>
                                        <td style="width: 15%; text-align: center">
                                            <%#Container.DataItem("EndDate")%>
                                            <input type="hidden" runat="server" id="hidEndDate" value='<%#Container.DataItem("EndDate")%>' />
                                        </td>
                                        <td id="tdEdit" style="width: 5%; height: 15px; text-align: center;">
                                            <asp:ImageButton ID="imgbEditRow" runat="server"
                                                CommandArgument='<%# Container.DataItem("Pk_Code")%>'
                                                class="NewButton" CommandName="Edit" ImageUrl="../Img/Edit.png"
                                                Style="cursor: pointer; height: 15px; margin-top: 0px;" ToolTip="Edit Item" />
                                        </td>
                                        <td id="tdDelete" style="width: 5%; height: 15px; text-align: center">
                                            <asp:ImageButton ID="imgbDeleteRow" runat="server"
                                                CommandArgument='<%# Container.DataItem("Pk_Code")%>'
                                                class="NewButton" CommandName="Delete" ImageUrl="../Img/Clear.png"
                                                Style="cursor: pointer; margin-top: 0px; height: 15px;" ToolTip="Delete Item" />
                                        </td>
                                    </tr>
                                </ItemTemplate>
                                <FooterTemplate>
                                    </tbody> </table>
                                </FooterTemplate>
                            </asp:Repeater>
                        </div>
                    </div>
                </div>
            </div>
            <div style="width: 100%; height: 24%; float: right; background-color: #CCCCCC; padding-top: 12px;">
                <asp:Button ID="btSave" runat="server" class="NewButton" type="button"
                    Text="Save [Alt+S]" AccessKey="s" ToolTip="Save[Alt+S]" Style="text-align: center; margin-left: 1%;
                    display: none; width: 100px; height: 30px;" UseSubmitBehavior="false" />
                <input type="submit" value="Save[Alt+S]" accesskey="s" class="NewButton" id="btnSave" runat="server" style="text-align: center; width: 100px; height: 30px;" tooltip="Save" />
                <asp:Button ID="btClear" runat="server" class="NewButton" type="button"
                    Text="Clear [Alt+C]" AccessKey="c" ToolTip="clear" Style="font-weight: bold; text-align: center; width: 100px;
                    height: 30px;" />
                <asp:Button ID="btnClose" runat="server" class="NewButton" type="button"
                    Text="Close [Alt+O]" AccessKey="O" ToolTip="Close" Style="font-weight: bold; text-align: center; width: 100px;
                    height: 30px;" />
            </div>
        </ContentTemplate>
    </asp:UpdatePanel>
    </form>
</body>
</html>

<%@ Page Language="VB" AutoEventWireup="false" ValidateRequest="false" CodeFile="OpeningCash.aspx.vb" Inherits="IP_OpeningCash" EnableEventValidation="false" %>

<!DOCTYPE html PUBLIC "-//W3C//DTD XHTML 1.0 Transitional//EN" "http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd">

<html xmlns="http://www.w3.org/1999/xhtml">
<head runat="server">   
    <meta name="viewport" content="width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"/>
   
    <title>Opening Cash</title>
    <link href="../CSS/EMRStyle.css" rel="stylesheet" type="text/css" />
     <link href="../CSS/EMRPatientRecord.css" rel="stylesheet" type="text/css" />
   
    <link href="../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css" rel="stylesheet" type="text/css" />
   <link href="../CSS/jquery-DT-pagination.css" rel="stylesheet" type="text/css" />
    <link href="../jqueryui/css/listbox.css" rel="stylesheet" />
   
  
    <style type="text/css">
       
       
    </style>


    <script src="../JS/lib/jquery.min.js" type="text/javascript"></script>
    <script src="../JS/lib/jquery-ui.min.js" type="text/javascript"></script>
    <script src="../JS/lib/dataTables.min.js" type="text/javascript"></script>
    <script src="../JS/OpeningCash.js" type="text/javascript"></script>
</head>
<body>
    <form id="form1" runat="server">
     <asp:ScriptManager ID="ScriptManager1" runat="server"></asp:ScriptManager>
       <asp:UpdateProgress ID="divLoadMessage" runat="server">
                <ProgressTemplate>
                <div class="divNormalMessage">
                    Processing.. Please Wait...</div>
            </ProgressTemplate>
            </asp:UpdateProgress>
        <div style="width:100%;">
                   <div style="float:left;  text-align:center; width: 100%; margin-top:5px;">
                       <div class="three_hd_patrec_header"> Opening Cash </div>
                       <div  class="three_hd_patrec">
				        <div class="three_hd_srch_patrec">
                            <asp:UpdatePanel ID="UpdatePanel2" runat="server">
        <ContentTemplate>
                    <div class="divWithDataformWID30PRE" style="width:100%;margin-left:auto;margin-right:auto;">
                    <div   style="width:100%;float:left;margin-top:7px;">
                        <table class="table_attr">
                         <tr>
    <td></td>
    <td style="text-align:center">
        Date
    </td>
    <td></td>
    </tr>
     <tr>
    <td></td>
        <td style="text-align:center">
            <input type="text"  style="margin-left:15px" name="dateTxt" id="dateTxt"   runat="server" onfocus="javascript:NewCal('dateTxt','ddmmyyyy')" />
    <input type="hidden" name="slnoTxt" id="slnoTxt" runat="server" />
     </td>
    <td></td>
    </tr>
    <tr>
    <td></td>
    <td style="text-align:center">Amount <input type="text"   name="AmountTxt" id="AmountTxt" runat="server" style="text-align:right" /> </td>
    <td></td>
    </tr>
    <tr>
    <td align="center"></td>
    <td align="center" style="height:35px">   
    <asp:Button ID="SaveBtn" runat="server" AccessKey="S" Text="Save [Alt+S]" 
                            CssClass="NewButton" Style="width:100px; height:30px; margin-right:8px" 
            UseSubmitBehavior="false" />  <asp:Button ID="UpdateBtn" runat="server" UseSubmitBehavior="false" Text="Save" 
                            CssClass="NewButton1" Style="width:100px; height:30px; margin-right:8px" /> 
    <asp:Button ID="DeleteBtn" runat="server" AccessKey="L" Text="Delete [Alt+L]" 
                            CssClass="NewButton" Style="width:100px; height:30px; margin-right:8px" 
            UseSubmitBehavior="false" /> 
 
    </td>
    
   </tr>
    </table>
      <label style="color:Red" id="LblMsg" runat="server"></label>
     <input type="hidden" name="chidden" id="chidden" runat="server" />
     <input type="hidden" name="hidSaveRight" id="hidSaveRight" runat="server" />
     <input type="hidden" name="hidUpdateRight" id="hidUpdateRight" runat="server" />
     <input type="hidden" name="hidDeleteRight" id="hidDeleteRight" runat="server" />
    </div>      
    </div></div>
       </ContentTemplate>
         <Triggers> 
                       <asp:AsyncPostBackTrigger ControlID="UpdateBtn" />
                    <asp:AsyncPostBackTrigger ControlID="SaveBtn" />
                     <asp:AsyncPostBackTrigger ControlID="DeleteBtn" />
                    </Triggers>
        </asp:UpdatePanel></div>
                   
                <div class="three_hd_srch_patrec">
                    <asp:UpdatePanel ID="UpdatePanel1" runat="server">
             <ContentTemplate>
             <asp:Repeater ID="rptIPCashSearch" runat="server">
                            <HeaderTemplate>
                              
                                <table id="tblsearch" class="gridmaster display" cellspacing="0" width="100%">
                                    <thead>
                                        <tr>
                                            <th rowspan="1" colspan="1">
                                                Sl.No
                                            </th>
                                            <th rowspan="1" colspan="1">
                                                Opening Cash Date
                                            </th>
                                            <th rowspan="1" colspan="1">
                                                Amount
                                            </th>
                                            <th rowspan="1" colspan="1">
                                                User Name
                                            </th>
                                               <th rowspan="1" colspan="1" style=" text-align:center">
                                                Cancel
                                            </th>
                                           
                                          
                                        </tr>
                                    </thead>
                                    <tbody>
                            </HeaderTemplate>
                            <ItemTemplate>

                    <body>
                            
                                <tr>
                                    <td style="width: 10%;">
                                       <%# Convert.ToString(Container.ItemIndex + 1)%>
                                        <input type="hidden" id="opslnohiddden" value='<%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("OP_SLNO"))) %>' />
                                    </td>                                 
                                    <td style="width: 20%;">
                                      <%# HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(Container.DataItem, "OPD_DATE", "{0:dd/MM/yyyy}")))%>     
                                      <input type="hidden" id="opdatehidden" value='<%# HttpUtility.HtmlEncode(Convert.ToString(DataBinder.Eval(Container.DataItem, "OPD_DATE", "{0:dd/MM/yyyy}"))) %>' />                                 
                                    </td>
                                    <td style="width: 20%; text-align:right;padding-right:7%;">
                                        <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("OPN_AMOUNT")))%>
                                        <input type="hidden" id="opamnthidden" value='<%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("OPN_AMOUNT"))) %>' />
                                    </td>
                                    <td style="width: 20%;">
                                        <%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("USC_NAME")))%>
                                        <input type="hidden" id="usnamehidden" value='<%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("USC_NAME"))) %>' />
                                    </td>
                                        <td style="width: 10%; text-align:center" align="center">
                                        <%# Convert.ToString(chekcancel(DataBinder.Eval(Container.DataItem, "OPC_CANCEL")))%>
                                        <input type="hidden" id="cancelhidden" value='<%# HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("OPC_CANCEL"))) %>' />
                                      
                                    </td>                                   
                                
                                </tr>                          
                           

                    </body>

                    </ItemTemplate>
                            <FooterTemplate>
                            </table>
                    </FooterTemplate>
                        </asp:Repeater>              
             </ContentTemplate>
             </asp:UpdatePanel>
                
            
            </div>
            </div>
       </div>     

    </form>
</body>
</html>

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class ip_openingcash_aspx
        Inherits Global.IP_OpeningCash

        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/IP/OpeningCash.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/IP/OpeningCash.aspx"
                dependencies(1) = "~/IP/OpeningCash.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim meta As New HtmlMeta()
            meta.Content = "width=device-width, initial-scale=1.0, maximum-scale=1.0, user-scalable=0"
            meta.Name = "viewport"
            Return meta
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim titleControl As New HtmlTitle()
            Dim parser As IParserAccessor = titleControl
            parser.AddParsedSubObject(New LiteralControl("Opening Cash"))
            Return titleControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/listbox.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim meta As HtmlMeta = __BuildControl__control3()
            Dim titleControl As HtmlTitle
            Dim styleLink As HtmlLink, recordLink As HtmlLink, jqueryUiLink As HtmlLink, paginationLink As HtmlLink, listboxLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(meta)
            titleControl = __BuildControl__control4()
            parser.AddParsedSubObject(titleControl)
            styleLink = __BuildControl__control5()
            parser.AddParsedSubObject(styleLink)
            recordLink = __BuildControl__control6()
            parser.AddParsedSubObject(recordLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "    "))
            jqueryUiLink = __BuildControl__control7()
            parser.AddParsedSubObject(jqueryUiLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   "))
            paginationLink = __BuildControl__control8()
            parser.AddParsedSubObject(paginationLink)
            listboxLink = __BuildControl__control9()
            parser.AddParsedSubObject(listboxLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "  " & vbCrLf & "    <style type=""text/css"">" & vbCrLf & "       " & vbCrLf & "       " & vbCrLf & "    </style>" & vbCrLf & vbCrLf & vbCrLf))
            parser.AddParsedSubObject(New LiteralControl("    <script src=""../JS/lib/jquery.min.js"" type=""text/javascript""></script>" & vbCrLf &
                "    <script src=""../JS/lib/jquery-ui.min.js"" type=""text/javascript""></script>" & vbCrLf &
                "    <script src=""../JS/lib/dataTables.min.js"" type=""text/javascript""></script>" & vbCrLf &
                "    <script src=""../JS/OpeningCash.js"" type=""text/javascript""></script>" & vbCrLf))
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divNormalMessage"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldateTxt() As HtmlInputText
            Dim input As New HtmlInputText()
            dateTxt = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("style", "margin-left:15px")
            input.ID = "dateTxt"
            CType(input, IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('dateTxt','ddmmyyyy')")
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlslnoTxt() As HtmlInputHidden
            Dim input As New HtmlInputHidden()
            slnoTxt = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
            input.ID = "slnoTxt"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlAmountTxt() As HtmlInputText
            Dim input As New HtmlInputText()
            AmountTxt = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-align:right")
            input.ID = "AmountTxt"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSaveBtn() As Button
            Dim btn As New Button()
            SaveBtn = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "SaveBtn"
            btn.AccessKey = "S"
            btn.Text = "Save [Alt+S]"
            btn.CssClass = "NewButton"
            CType(btn, IAttributeAccessor).SetAttribute("Style", "width:100px; height:30px; margin-right:8px")
            btn.UseSubmitBehavior = False
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdateBtn() As Button
            Dim btn As New Button()
            UpdateBtn = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "UpdateBtn"
            btn.UseSubmitBehavior = False
            btn.Text = "Save"
            btn.CssClass = "NewButton1"
            CType(btn, IAttributeAccessor).SetAttribute("Style", "width:100px; height:30px; margin-right:8px")
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDeleteBtn() As Button
            Dim btn As New Button()
            DeleteBtn = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "DeleteBtn"
            btn.AccessKey = "L"
            btn.Text = "Delete [Alt+L]"
            btn.CssClass = "NewButton"
            CType(btn, IAttributeAccessor).SetAttribute("Style", "width:100px; height:30px; margin-right:8px")
            btn.UseSubmitBehavior = False
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLblMsg() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            LblMsg = label
            label.TemplateControl = Me
            label.ID = "LblMsg"
            CType(label, IAttributeAccessor).SetAttribute("style", "color:Red")
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchidden() As HtmlInputHidden
            Dim input As New HtmlInputHidden()
            chidden = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
            input.ID = "chidden"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSaveRight() As HtmlInputHidden
            Dim input As New HtmlInputHidden()
            hidSaveRight = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
            input.ID = "hidSaveRight"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidUpdateRight() As HtmlInputHidden
            Dim input As New HtmlInputHidden()
            hidUpdateRight = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
            input.ID = "hidUpdateRight"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidDeleteRight() As HtmlInputHidden
            Dim input As New HtmlInputHidden()
            hidDeleteRight = input
            input.TemplateControl = Me
            CType(input, IAttributeAccessor).SetAttribute("type", "hidden")
            input.ID = "hidDeleteRight"
            Return input
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal ctrl As Control)
            Dim dateInput As HtmlInputText
            Dim updateRightInput As HtmlInputHidden, deleteRightInput As HtmlInputHidden, slnoInput As HtmlInputHidden
            Dim amountInput As HtmlInputText
            Dim saveButton As Button, updateButton As Button, deleteButton As Button
            Dim messageLabel As HtmlGenericControl
            Dim hiddenInput As HtmlInputHidden, saveRightInput As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divWithDataformWID30PRE"" style=""width:100%;margin-left:auto;margin-right:auto;"">" & vbCrLf & "                    <div   style=""width:100%;float:left;margin-top:7px;"">" & vbCrLf & "                        <table class=""table_attr"">" & vbCrLf & "                         <tr>" & vbCrLf & "    <td></td>" & vbCrLf & "    <td style=""text-align:center"">" & vbCrLf & "        Date" & vbCrLf & "    </td>" & vbCrLf & "    <td></td>" & vbCrLf & "    </tr>" & vbCrLf & "     <tr>" & vbCrLf & "    <td></td>" & vbCrLf & "        <td style=""text-align:center"">" & vbCrLf & "            "))
            dateInput = __BuildControldateTxt()
            parser.AddParsedSubObject(dateInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            slnoInput = __BuildControlslnoTxt()
            parser.AddParsedSubObject(slnoInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     </td>" & vbCrLf & "    <td></td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "    <td></td>" & vbCrLf & "    <td style=""text-align:center"">Amount "))
            amountInput = __BuildControlAmountTxt()
            parser.AddParsedSubObject(amountInput)
            parser.AddParsedSubObject(New LiteralControl(" </td>" & vbCrLf & "    <td></td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "    <td align=""center""></td>" & vbCrLf & "    <td align=""center"" style=""height:35px"">   " & vbCrLf & "    "))
            saveButton = __BuildControlSaveBtn()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl("  "))
            updateButton = __BuildControlUpdateBtn()
            parser.AddParsedSubObject(updateButton)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "    "))
            deleteButton = __BuildControlDeleteBtn()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & " " & vbCrLf & "    </td>" & vbCrLf & "    " & vbCrLf & "   </tr>" & vbCrLf & "    </table>" & vbCrLf & "      "))
            messageLabel = __BuildControlLblMsg()
            parser.AddParsedSubObject(messageLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            hiddenInput = __BuildControlchidden()
            parser.AddParsedSubObject(hiddenInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            saveRightInput = __BuildControlhidSaveRight()
            parser.AddParsedSubObject(saveRightInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            updateRightInput = __BuildControlhidUpdateRight()
            parser.AddParsedSubObject(updateRightInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            deleteRightInput = __BuildControlhidDeleteRight()
            parser.AddParsedSubObject(deleteRightInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>      " & vbCrLf & "    </div></div>" & vbCrLf & "       "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "UpdateBtn"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "SaveBtn"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "DeleteBtn"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal ctrl As UpdatePanelTriggerCollection)
            Dim updateTrigger As AsyncPostBackTrigger = __BuildControl__control13()
            ctrl.Add(updateTrigger)
            Dim saveTrigger As AsyncPostBackTrigger = __BuildControl__control14()
            ctrl.Add(saveTrigger)
            Dim deleteTrigger As AsyncPostBackTrigger = __BuildControl__control15()
            ctrl.Add(deleteTrigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel2 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            panel.ID = "UpdatePanel2"
            __BuildControl__control12(panel.Triggers)
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              " & vbCrLf &
                "                                <table id=""tblsearch"" class=""gridmaster display"" cellspacing=""0"" width=""100%"">" & vbCrLf &
                "                                    <thead>" & vbCrLf &
                "                                        <tr>" & vbCrLf &
                "                                            <th rowspan=""1"" colspan=""1"">" & vbCrLf &
                "                                                Sl.No" & vbCrLf &
                "                                            </th>" & vbCrLf &
                "                                            <th rowspan=""1"" colspan=""1"">" & vbCrLf &
                "                                                Opening Cash Date" & vbCrLf &
                "                                            </th>" & vbCrLf &
                "                                            <th rowspan=""1"" colspan=""1"">" & vbCrLf &
                "                                                Amount" & vbCrLf &
                "                                            </th>" & vbCrLf &
                "                                            <th rowspan=""1"" colspan=""1"">" & vbCrLf &
                "                                                User Name" & vbCrLf &
                "                                            </th>" & vbCrLf &
                "                                               <th rowspan=""1"" colspan=""1"" style="" text-align:center"">" & vbCrLf &
                "                                                Cancel" & vbCrLf &
                "                                            </th>" & vbCrLf &
                "                                           " & vbCrLf &
                "                                          " & vbCrLf &
                "                                        </tr>" & vbCrLf &
                "                                    </thead>" & vbCrLf &
                "                                    <tbody>" & vbCrLf &
                "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(11, 10)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & vbCrLf & "                    <body>" & vbCrLf & "                            " & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                       ")
            literal.SetStaticString(1, vbCrLf & "                                        <input type=""hidden"" id=""opslnohiddden"" value='")
            literal.SetStaticString(2, "' />" & vbCrLf & "                                    </td>                                 " & vbCrLf & "                                    <td style=""width: 20%;"">" & vbCrLf & "                                      ")
            literal.SetStaticString(3, "     " & vbCrLf & "                                      <input type=""hidden"" id=""opdatehidden"" value='")
            literal.SetStaticString(4, "' />                                 " & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 20%; text-align:right;padding-right:7%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(5, vbCrLf & "                                        <input type=""hidden"" id=""opamnthidden"" value='")
            literal.SetStaticString(6, "' />" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 20%;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(7, vbCrLf & "                                        <input type=""hidden"" id=""usnamehidden"" value='")
            literal.SetStaticString(8, "' />" & vbCrLf & "                                    </td>" & vbCrLf & "                                        <td style=""width: 10%; text-align:center"" align=""center"">" & vbCrLf & "                                        ")
            literal.SetStaticString(9, vbCrLf & "                                        <input type=""hidden"" id=""cancelhidden"" value='")
            literal.SetStaticString(10, "' />" & vbCrLf & "                                      " & vbCrLf & "                                    </td>                                   " & vbCrLf & "                                " & vbCrLf & "                                </tr>                          " & vbCrLf & "                           " & vbCrLf & vbCrLf & "                    </body>" & vbCrLf & vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control19
            Return literal
        End Function

        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("OP_SLNO"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(DataBinder.Eval(Container.DataItem, "OPD_DATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(DataBinder.Eval(Container.DataItem, "OPD_DATE", "{0:dd/MM/yyyy}"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("OPN_AMOUNT"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("OPN_AMOUNT"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("USC_NAME"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("USC_NAME"), System.Globalization.CultureInfo.CurrentCulture)))
            target.SetDataBoundString(8, System.Convert.ToString(chekcancel(DataBinder.Eval(Container.DataItem, "OPC_CANCEL")), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("OPC_CANCEL"), System.Globalization.CultureInfo.CurrentCulture)))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal ctrl As Control)
            Dim literal As DataBoundLiteralControl = __BuildControl__control19()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal ctrl As Control)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptIPCashSearch() As Repeater
            Dim rpt As New Repeater()
            rptIPCashSearch = rpt
            rpt.TemplateControl = Me
            rpt.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17))
            rpt.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18))
            rpt.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control20))
            rpt.ID = "rptIPCashSearch"
            Return rpt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal ctrl As Control)
            Dim rpt As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             "))
            rpt = __BuildControlrptIPCashSearch()
            parser.AddParsedSubObject(rpt)
            parser.AddParsedSubObject(New LiteralControl("              " & vbCrLf & "             "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            panel.ID = "UpdatePanel1"
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim entryPanel As UpdatePanel, listPanel As UpdatePanel
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       "))
            progress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div style=""width:100%;"">" & vbCrLf & "                   <div style=""float:left;  text-align:center; width: 100%; margin-top:5px;"">" & vbCrLf & "                       <div class=""three_hd_patrec_header""> Opening Cash </div>" & vbCrLf & "                       <div  class=""three_hd_patrec"">" & vbCrLf & vbTab & vbTab & vbTab & vbTab & "        <div class=""three_hd_srch_patrec"">" & vbCrLf & "                            "))
            entryPanel = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(entryPanel)
            parser.AddParsedSubObject(New LiteralControl("</div>" & vbCrLf & "                   " & vbCrLf & "                <div class=""three_hd_srch_patrec"">" & vbCrLf & "                    "))
            listPanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(listPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "            " & vbCrLf & "            </div>" & vbCrLf & "            </div>" & vbCrLf & "       </div>     " & vbCrLf & vbCrLf & "    "))
            Return pageForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal ctrl As ip_openingcash_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim pageForm As HtmlForm
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            pageForm = __BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.EnableEventValidation = False
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 227115884
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

Imports System.Runtime.CompilerServices
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <CompilerGlobalScope()>
    Partial Public Class ns_intakeoutputentry_aspx
        Inherits Global.NS_IntakeOutputEntry

        ''' <summary>
        ''' Builds the head section and a set of server-side HTML controls for an intake and output
        ''' entry page: a title, six stylesheet links and a resource-backed literal in the head, a
        ''' script manager, hidden fields, bold label divs, a weight box, and the header cells and
        ''' total boxes of an intake/output table. Each builder creates one control, sets its ID and
        ''' attributes, and for most named controls stores it in the matching field inherited from
        ''' NS_IntakeOutputEntry so page code can reach it. Parent builders call child builders and
        ''' add the results in a fixed order, and that order is the rendered order. The head builder
        ''' depends on the shared string resource that the first constructed instance loads.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource read in the constructor. The head builder slices literal
        ''' markup out of it, so it must be loaded before any head is built.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of the two paths set in the constructor. It is shared by all
        ''' instances and assigned only during the first construction.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is an instance property, so it is set on every construction and not only the
            ' first. The same path is also the first dependency below.
            Me.AppRelativeVirtualPath = "~/NS/IntakeOutputEntry.aspx"
            ' Only the first instance in the application domain fills the shared fields. Later
            ' instances find __initialized True and go straight to the timeout line.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Declaring the array with upper bound 1 gives two slots, indexes 0 and 1, one for
                ' each path.
                Dim dependencies(1) As String
                dependencies(0) = "~/NS/IntakeOutputEntry.aspx"
                dependencies(1) = "~/NS/IntakeOutputEntry.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' The flag is set last, so it becomes True only after both shared values are
                ' assigned. If a call above throws, it stays False and the next instance tries
                ' again.
                __initialized = True
            End If
            ' Runs on every construction and sets this request's script timeout, in seconds, to a
            ' fixed value.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False stops handlers such as Page_Load from being bound to page events by
        ''' their names. Any handler the page relies on must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlTitle
            ' The browser title is a fixed literal child of the title element, so changing the
            ' title text means editing this string.
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Intake Outlet Entry"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            ' The relative href climbs one folder above the page's own folder. This builder and
            ' the five below differ only in their Href.
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            ' Setting rel and type through IAttributeAccessor renders them as plain attributes,
            ' exactly as written.
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            ' The tag-name argument makes this render as a head element. Head1 is assigned before
            ' any children are added, so page code can reach the head through that field.
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim title As HtmlTitle = __BuildControl__control2()
            Dim link1, link2, link3, link4, link5, link6 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            ' Children render in the order they are added: title, the six links, then the resource
            ' literal. For rules of equal specificity, later stylesheets win, so reordering these
            ' calls can change how the page looks.
            parser.AddParsedSubObject(title)
            link1 = __BuildControl__control3()
            parser.AddParsedSubObject(link1)
            link2 = __BuildControl__control4()
            parser.AddParsedSubObject(link2)
            link3 = __BuildControl__control5()
            parser.AddParsedSubObject(link3)
            link4 = __BuildControl__control6()
            parser.AddParsedSubObject(link4)
            link5 = __BuildControl__control7()
            parser.AddParsedSubObject(link5)
            link6 = __BuildControl__control8()
            parser.AddParsedSubObject(link6)
            ' Emits 616 characters of the shared string resource, starting at offset 0, as literal
            ' markup after the links. The True argument marks that span as ASCII-only. This relies
            ' on __stringResource having been read in the constructor.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 616, True))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ' Storing the single ScriptManager in ScriptManager1 lets page code configure it after
            ' the tree is built.
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBedCode() As HtmlInputHidden
            ' Stored in hdnBedCode. No Value is assigned here, and unlike most builders below,
            ' this one and hdnInpatNo set no TemplateControl.
            Dim ctrl As New HtmlInputHidden()
            hdnBedCode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnBedCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnInpatNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnInpatNo = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnInpatNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_pId() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            ' Each of the eight label divs follows this pattern: stored in a field, bold by inline
            ' style, and holding only a whitespace literal. The field is the handle other code can
            ' use to fill it.
            divLbl_pId = ctrl
            ' Ties the control to this page as its template control, which relative paths and
            ' template lookups on it resolve against.
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_pId"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_PatientName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divLbl_PatientName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_PatientName"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv_Doctor() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            div_Doctor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "div_Doctor"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_IpNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divLbl_IpNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_IpNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_AdmitDate() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divLbl_AdmitDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_AdmitDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_NursingStation() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divLbl_NursingStation = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_NursingStation"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv_Room() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Div_Room = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div_Room"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLbl_BedNo() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divLbl_BedNo = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divLbl_BedNo"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight:bold;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxt_PatWeight() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ' Stored in txt_PatWeight, so server code reads the posted weight through this field.
            txt_PatWeight = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_PatWeight"
            ' A MaxLength of 6 caps typed characters in the browser. For example, 123.45 fits
            ' exactly and 1234.56 does not.
            ctrl.MaxLength = 6
            ' These class names are hooks for client script and styling; the trailing space is
            ' harmless in a class list.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "jumpFocusToNext NumTxt ")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right")
            ' Returning numDotOnly's result lets that client function cancel a key press. This
            ' filters typing only in the browser, and the server still receives whatever value is
            ' posted.
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPageState() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnPageState = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPageState"
            ctrl.Value = "I"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDbserialNo() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnDbserialNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDbserialNo"
            ' Explicitly empty when built, so an empty value is the starting state seen by
            ' anything that reads hdnDbserialNo.
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlTableCell
            ' Header cells from here on get IDs but are not stored in any field. Server code can
            ' reach them only by looking them up by ID.
            Dim ctrl As New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 25%;")
            ctrl.ID = "thCapIntake"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("INTAKE" & vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 25%;")
            ' Only the OUTPUT header gets the IntakeColor class here; the INTAKE header above has
            ' only inline style.
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "IntakeColor")
            ctrl.ID = "thCapOutput"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("OUTPUT" & vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            ' ColSpan 2 makes the bladder irrigation heading span two columns of the row beneath
            ' it.
            ctrl.ColSpan = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 8%;")
            ctrl.ID = "thBladderIn"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Bladder Irrgn(ml)" & vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            ctrl.ColSpan = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 10%;")
            ' The ID is spelled thBldderOut, so any lookup by ID must use that exact spelling.
            ctrl.ID = "thBldderOut"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "IntakeColor")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Bladder Irrgn(ml)" & vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            ctrl.ID = "hddr_txtIOBalance"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' Under the HTML standard, disabled inputs are not submitted with a form. This box is
            ' display only, and its value does not come back on postback.
            ctrl.Disabled = True
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Total Intake")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' This date box is not disabled, unlike the total boxes around it, so its value is
            ' posted with the form.
            ctrl.ID = "hddr_txtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 95%; padding-right: 1px; border-style: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtIntakeNGT"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; padding-right: 1px; border-style: none; text-align: right;")
            ' Disabled like the other totals, so txtIntakeNGT is shown but never posted.
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "hddr_txtTotalInOral"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnTotalInOral"
            ' This hidden partner of the oral total is not disabled, so its value, which starts at
            ' 0, is posted with the form even though the visible box is not.
            ctrl.Value = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "hddr_txtTotalInParentral"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnTotalInParentral"
            ' Pairs with hddr_txtTotalInParentral in the same way: it starts at 0 and, being
            ' enabled, posts back.
            ctrl.Value = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            ctrl.ID = "hddr_txtTotalInOther"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnTotalInOther"
            ' Pairs with hddr_txtTotalInOther: it starts at 0 and is the posted counterpart of the
            ' disabled text box.
            ctrl.Value = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ' Built only by __BuildControl__control24, which places it inside the two-column
            ' bladder irrigation header cell.
            ctrl.ID = "hddr_txtBladderIrrgIn"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnBladderIrrgn"
            ' Starts at 0. Being a hidden input and not disabled, it is the bladder figure that
            ' reaches the server.
            ctrl.Value = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("th")
            ctrl.TemplateControl = Me
            ctrl.ColSpan = 2
            ctrl.ID = "thrtBladderInItem"
            ' Children are added as whitespace, text box, whitespace, hidden field, whitespace, so
            ' the visible total renders before its hidden partner inside the cell.
            Dim textBox As HtmlInputText
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            textBox = __BuildControl__control25()
            parser.AddParsedSubObject(textBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                              " & vbCrLf & "                                                   "))
            hidden = __BuildControl__control26()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            ctrl.ID = "hddr_txtInTakeTotal"
            ' Inline display:none plus Disabled means this box neither shows nor posts. Only the
            ' hidden field that follows carries a value back.
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right; display: none;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnInTakeTotal"
            ' Starts at 0 on every fresh render, the same starting value as the other hidden
            ' totals.
            ctrl.Value = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            ctrl.TemplateControl = Me
            ctrl.ID = "hddr_txtTotalNGT"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ' Disabled, so the NGT total shown here is not submitted.
            ctrl.Disabled = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hddr_hdnTotalNGT"
            ' The enabled hidden partner of the NGT total; it starts at 0 and is posted with the
            ' form.
            ctrl.Value = "0"
            Return ctrl
        End Function
    End Class
End Namespace

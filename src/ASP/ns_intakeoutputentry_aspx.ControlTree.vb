' Builds the intake/output entry page's control tree and writes its outer HTML.
' FrameworkInitialize registers the string resource and calls __BuildControlTree, which adds the
' head and the form as the page's first two children and sets __Render__control1 as the render
' delegate. The form holds a script manager, two hidden fields and an update panel. That panel's
' content template, __BuildControl__control9, lays out the patient header, hidden state fields,
' the entry and history repeaters and the action buttons between literal markup. At render time
' the delegate writes the doctype and the head, then a script block that embeds three request
' values and a weight-mandatory toggle, and finally the form.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ns_intakeoutputentry_aspx
        Inherits Global.NS_IntakeOutputEntry

        ''' <summary>
        ''' Each child is added through IParserAccessor in document order, so the sequence of
        ''' AddParsedSubObject calls is the order the markup renders in. Moving a call moves its
        ''' output into a different table cell. Literal runs either come inline or are sliced from
        ''' the page string resource by position and length.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(__ctrl As Control)
            Dim pIdDiv As HtmlGenericControl
            Dim pageStateHidden, dbSerialNoHidden As HtmlInputHidden
            Dim headRepeater, entryRepeater As Repeater
            Dim minDateHidden, maxDateHidden, selDateHidden As HtmlInputHidden
            Dim historyRepeater As Repeater
            Dim newButton, viewButtonCtrl As HtmlInputButton
            Dim patientNameDiv As HtmlGenericControl
            Dim previewButton As HtmlInputButton
            Dim saveButton As Button
            Dim loadButton As HtmlInputButton
            Dim bladderIrrgnHidden As HtmlInputHidden
            Dim doctorDiv, ipNoDiv, admitDateDiv, nursingStationDiv, roomDiv, bedNoDiv As HtmlGenericControl
            Dim patWeightText As HtmlInputText
            ' __ctrl is the container the update panel instantiates this template into, not the
            ' page itself.
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16220, 575, True))
            pIdDiv = __BuildControldivLbl_pId()
            parser.AddParsedSubObject(pIdDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Patient Name" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                      "))
            patientNameDiv = __BuildControldivLbl_PatientName()
            parser.AddParsedSubObject(patientNameDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                     Doctor" & vbCrLf & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                          "))
            doctorDiv = __BuildControldiv_Doctor()
            parser.AddParsedSubObject(doctorDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16795, 303, True))
            ipNoDiv = __BuildControldivLbl_IpNo()
            parser.AddParsedSubObject(ipNoDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                      Admission Date" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                     "))
            admitDateDiv = __BuildControldivLbl_AdmitDate()
            parser.AddParsedSubObject(admitDateDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17098, 272, True))
            nursingStationDiv = __BuildControldivLbl_NursingStation()
            parser.AddParsedSubObject(nursingStationDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17370, 302, True))
            roomDiv = __BuildControlDiv_Room()
            parser.AddParsedSubObject(roomDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    Bed" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
            bedNoDiv = __BuildControldivLbl_BedNo()
            parser.AddParsedSubObject(bedNoDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17672, 320, True))
            patWeightText = __BuildControltxt_PatWeight()
            parser.AddParsedSubObject(patWeightText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17992, 256, True))
            pageStateHidden = __BuildControlhdnPageState()
            parser.AddParsedSubObject(pageStateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            dbSerialNoHidden = __BuildControlhdnDbserialNo()
            parser.AddParsedSubObject(dbSerialNoHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18248, 347, True))
            headRepeater = __BuildControlRptHead()
            parser.AddParsedSubObject(headRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                        <div id=""EntryList"" style=""overflow: auto;margin-top:1px;"">" & vbCrLf & "                            "))
            entryRepeater = __BuildControlrptr_InOutEntry()
            parser.AddParsedSubObject(entryRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            minDateHidden = __BuildControlhdnminDate()
            parser.AddParsedSubObject(minDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            maxDateHidden = __BuildControlhdnmaxDate()
            parser.AddParsedSubObject(maxDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            selDateHidden = __BuildControlhidSelDate()
            parser.AddParsedSubObject(selDateHidden)
            ' The history repeater sits in a div written with display: none, while the entry list
            ' above it is visible, so only the entry list shows on first render.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                        <div id=""ListHistory"" style=""display: none;margin-top:1px;"">" & vbCrLf & "                            "))
            historyRepeater = __BuildControlrptr_History()
            parser.AddParsedSubObject(historyRepeater)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18595, 1376, True))
            newButton = __BuildControlbtnNew()
            parser.AddParsedSubObject(newButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                         "))
            viewButtonCtrl = __BuildControlViewButton()
            parser.AddParsedSubObject(viewButtonCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & vbCrLf & "                        "))
            previewButton = __BuildControlbtnPreview()
            parser.AddParsedSubObject(previewButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                     "))
            saveButton = __BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(19971, 407, True))
            loadButton = __BuildControlbtnLoad()
            parser.AddParsedSubObject(loadButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
            bladderIrrgnHidden = __BuildControlhidShowBladderIrrgn()
            parser.AddParsedSubObject(bladderIrrgnHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20378, 367, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanelIntakeOutputEntry() As UpdatePanel
            ' The field is assigned before the template is set so page code can reach the panel.
            ' The template is only a delegate, so __BuildControl__control9 runs when the panel
            ' instantiates its content, not here.
            Dim panel As UpdatePanel = New UpdatePanel()
            UpdatePanelIntakeOutputEntry = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            panel.ID = "UpdatePanelIntakeOutputEntry"
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlIntakeOutputEvtryForm() As HtmlForm
            Dim form As HtmlForm = New HtmlForm()
            IntakeOutputEvtryForm = form
            form.ID = "IntakeOutputEvtryForm"
            Dim scriptManagerCtrl As ScriptManager
            Dim bedCodeHidden, inpatNoHidden As HtmlInputHidden
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "            "))
            ' The script manager is added ahead of the update panel in the same form; an
            ' UpdatePanel needs a ScriptManager on the page to work.
            scriptManagerCtrl = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""div_pageState"">" & vbCrLf & "                "))
            ' These two hidden fields sit in div_pageState outside the update panel, so a partial
            ' postback of the panel does not re-render them.
            bedCodeHidden = __BuildControlhdnBedCode()
            parser.AddParsedSubObject(bedCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            inpatNoHidden = __BuildControlhdnInpatNo()
            parser.AddParsedSubObject(inpatNoHidden)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(20745, 391, True))
            panel = __BuildControlUpdatePanelIntakeOutputEntry()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "       " & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As ns_intakeoutputentry_aspx)
            ' Culture is set before any child control is built.
            InitializeCulture()
            Dim head As HtmlHead = __BuildControlHead1()
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            ' The head goes in first and the form second; __Render__control1 reads them back as
            ' Controls(0) and Controls(1), so this order must hold.
            parser.AddParsedSubObject(head)
            form = __BuildControlIntakeOutputEvtryForm()
            parser.AddParsedSubObject(form)
            ' With a render delegate set, the page renders through __Render__control1 instead of
            ' plain child rendering, which lets literal text surround the two children.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
        End Sub

        ''' <summary>
        ''' Writes the page between its two children: the doctype and html tag, the head, a large
        ''' script from the string resource with request values spliced in, the body tag, the form,
        ''' and the closing tags.
        ''' </summary>
        Private Sub __Render__control1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            parameterContainer.Controls(0).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 21136, 11450, True)
            ' Each request value lands inside a single-quoted JavaScript string, so it goes
            ' through JavaScriptStringEncode, while the quotes and concatenation around it are
            ' written as plain literals. A missing parameter encodes to an empty string.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_NO")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&IPNo="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            Me.WriteUTF8ResourceString(__w, 32586, 29320, True)
            ' Only the exact value Y removes the Mandatory class from the weight box; any other
            ' value, including a missing one, adds it.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("WTMANDNOTREQ")))
            __w.Write("' == ""Y"") {" & vbCrLf & "            $(""#txt_PatWeight"").removeClass('Mandatory');" & vbCrLf & "        }" & vbCrLf & "        else {" & vbCrLf & "            $(""#txt_PatWeight"").addClass('Mandatory');" & vbCrLf & "        }" & vbCrLf & "    }" & vbCrLf & "</script>" & vbCrLf & "<body>" & vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before the tree is built, because the
            ' resource-based literals and WriteUTF8ResourceString read from it.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            ' Request validation is switched on here, so the later reads of Request values in the
            ' render method are checked when they are accessed.
            Request.ValidateInput()
        End Sub

        ''' <summary>
        ''' Returns a fixed value rather than computing one.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2086118664
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace

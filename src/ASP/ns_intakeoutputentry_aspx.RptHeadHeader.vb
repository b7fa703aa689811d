Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    ''' <summary>
    ''' Builds the server controls for a two-row table header showing intake and output totals, plus
    ''' one literal that lays out a data-bound table row. Most builders create a single
    ''' HtmlInputText, HtmlInputHidden or th cell, set its ID, attributes and flags, and return it
    ''' without attaching it anywhere. __BuildControl__control10 drives the header: it calls the
    ''' builders in document order and appends each result to the container it is given. Between the
    ''' controls it adds literal markup that opens and closes the surrounding th and tr tags. Every
    ''' text box built here is disabled, and most are paired with a hidden input whose value starts
    ''' at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalOutOther"
        ' The style goes in as one raw attribute string and is emitted unchanged. The 85% width
        ' here differs from the 40% used by several sibling boxes, so the look of each column
        ' rests on these strings.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' A disabled input cannot be edited, and browsers leave disabled fields out of form
        ' submission. So whatever this box shows is not posted back, and the hidden twin built
        ' next is the one that is.
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Hidden twin of hddr_txtTotalOutOther. It is a hidden input, which browsers do submit with
    ''' the form even though it is not shown.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalOutOther"
        ' The value is the string "0", not empty, so anything that reads this field before it is
        ' changed gets a zero rather than a blank.
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Same pattern as the "Other" pair above, for the drainage total, at 40% width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalOutDrainage"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalOutDrainage"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Text box for the urine total. It is 85% wide, the same as the "Other" box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalOutUrine"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalOutUrine"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Text box for the "ItemOther" total. Its hidden twin follows with the same "0" start value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalOutItemOther"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalOutItemOther"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Unlike the other input builders, this one and control41 are called only from control39, so
    ''' their inputs end up inside that th cell rather than directly in the header container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.ID = "hddr_txtBladderIrrgOut"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnBladderIrrgOut"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds a th cell two columns wide that holds the bladder-irrigation output box and its
    ''' hidden twin as real child controls. Because the cell is a server control with its own ID, it
    ''' can be reached from code, which a plain literal th could not be.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As HtmlTableCell
        ' Passing "th" makes the HtmlTableCell render a th element instead of its default td.
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        ctrl.ColSpan = 2
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "IntakeColor")
        ctrl.ID = "thrtBladderOutItem"
        Dim txtBladderIrrgOut As HtmlInputText
        Dim hdnBladderIrrgOut As HtmlInputHidden
        ' AddParsedSubObject appends children in call order, so the whitespace literals and the
        ' two inputs render exactly in the sequence written here.
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        txtBladderIrrgOut = __BuildControl__control40()
        parser.AddParsedSubObject(txtBladderIrrgOut)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnBladderIrrgOut = __BuildControl__control41()
        parser.AddParsedSubObject(hdnBladderIrrgOut)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Output-total text box for the intake side. The extra "display: none" in its style hides it
    ''' in the browser.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtOutTakeTotal"
        ' Unlike Visible = False, a "display: none" style still sends the input to the page. It
        ' stays in the markup and only goes unseen.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right; display: none;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnOutTakeTotal"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Balance pair: a disabled text box at 40% width and, next, a hidden input starting at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalInOutBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalInOutBalance"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Plain label header cell that holds only the text "Item". Control47 to control49 follow the
    ''' same shape with "ml" or "Item" and differ only in class and width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center")
        ctrl.ID = "hdrBladderItemIn"
        Dim parser As IParserAccessor = ctrl
        ' The label and its trailing line break and indent form one literal, so the text "Item" is
        ' the cell's only visible content.
        parser.AddParsedSubObject(New LiteralControl("Item" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 3%;")
        ctrl.ID = "hdrBladdermlIn"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("ml" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The outgoing-side label cells add class "IntakeColor", matching the colored output columns
    ''' in the header rows. The incoming-side cells built by control46 and control47 carry no class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "IntakeColor")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 6%;")
        ctrl.ID = "hdrBladderItemOut"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Item" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "IntakeColor")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 3%;")
        ctrl.ID = "hdrBladdermlOut"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("ml" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' The title attribute gives the browser tooltip "Total Output". There is no hidden twin, so
    ''' this box's value is never posted.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtOutTotal"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Total Output")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtInsfTransBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        ' With Visible = False the server does not render this input at all, so its ID, style and
        ' title reach the page only if something sets Visible back to True before rendering.
        ctrl.Visible = False
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Infusion/Transfusion Total")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the container passed in with the full header markup. It alternates literal text with
    ''' controls returned by the numbered builders, and the order of the AddParsedSubObject calls is
    ''' the order of the rendered HTML. Moving one call would misplace a control relative to the th
    ''' and tr tags in the literals around it, leaving unbalanced or shifted header cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim headerCell1 As HtmlTableCell
        Dim inputText5 As HtmlInputText
        Dim inputHidden2 As HtmlInputHidden
        Dim inputText6 As HtmlInputText
        Dim inputHidden3 As HtmlInputHidden
        Dim headerCell5 As HtmlTableCell
        Dim inputText7 As HtmlInputText
        Dim inputHidden4 As HtmlInputHidden
        Dim inputText8 As HtmlInputText
        Dim inputHidden5 As HtmlInputHidden
        Dim txtTotalOutOther As HtmlInputText
        Dim headerCell2 As HtmlTableCell
        Dim hdnTotalOutOther As HtmlInputHidden
        Dim txtTotalOutDrainage As HtmlInputText
        Dim hdnTotalOutDrainage As HtmlInputHidden
        Dim txtTotalOutUrine As HtmlInputText
        Dim hdnTotalOutUrine As HtmlInputHidden
        Dim txtTotalOutItemOther As HtmlInputText
        Dim hdnTotalOutItemOther As HtmlInputHidden
        Dim thBladderOutItem As HtmlTableCell
        Dim txtOutTakeTotal As HtmlInputText
        Dim hdnOutTakeTotal As HtmlInputHidden
        Dim headerCell3 As HtmlTableCell
        Dim txtTotalInOutBalance As HtmlInputText
        Dim hdnTotalInOutBalance As HtmlInputHidden
        Dim thBladderItemIn, thBladdermlIn, thBladderItemOut, thBladdermlOut As HtmlTableCell
        Dim txtOutTotal, txtInsfTransBalance As HtmlInputText
        Dim headerCell4 As HtmlTableCell
        Dim inputText1, inputText2, inputText3, inputText4 As HtmlInputText
        Dim inputHidden1 As HtmlInputHidden
        ' Children go through IParserAccessor, as a parsed page would add them, rather than
        ' through Controls.Add directly.
        Dim parser As IParserAccessor = __ctrl
        ' CreateResourceBasedLiteralControl emits a block of static markup kept in the page's
        ' resources rather than an inline string. Its two numbers pick that block and must stay as
        ' they are for the markup to line up.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(616, 576, True))
        headerCell1 = __BuildControl__control11()
        parser.AddParsedSubObject(headerCell1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        headerCell2 = __BuildControl__control12()
        parser.AddParsedSubObject(headerCell2)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1192, 1201, True))
        headerCell3 = __BuildControl__control13()
        parser.AddParsedSubObject(headerCell3)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2393, 1060, True))
        headerCell4 = __BuildControl__control14()
        parser.AddParsedSubObject(headerCell4)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3453, 333, True))
        inputText1 = __BuildControl__control15()
        parser.AddParsedSubObject(inputText1)
        ' This literal closes the th that holds inputText1 and ends the first header row. It then
        ' opens a second row and its first th, so every control added after this point belongs to
        ' row two or later.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                        <tr>" & vbCrLf & "                                            <th>" & vbCrLf & "                                                "))
        inputText2 = __BuildControl__control16()
        parser.AddParsedSubObject(inputText2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th>" & vbCrLf & "                                                "))
        inputText3 = __BuildControl__control17()
        parser.AddParsedSubObject(inputText3)
        ' Opens a th spanning two columns. InputText4 and its hidden partner share it, the same
        ' text-plus-hidden pairing used by the builders above.
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        inputText4 = __BuildControl__control18()
        parser.AddParsedSubObject(inputText4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        inputHidden1 = __BuildControl__control19()
        parser.AddParsedSubObject(inputHidden1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        inputText5 = __BuildControl__control20()
        parser.AddParsedSubObject(inputText5)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        inputHidden2 = __BuildControl__control21()
        parser.AddParsedSubObject(inputHidden2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        inputText6 = __BuildControl__control22()
        parser.AddParsedSubObject(inputText6)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        inputHidden3 = __BuildControl__control23()
        parser.AddParsedSubObject(inputHidden3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            "))
        headerCell5 = __BuildControl__control24()
        parser.AddParsedSubObject(headerCell5)
        ' After headerCell5 comes a th two columns wide and 10% wide. It holds inputText7,
        ' inputHidden4 and then the word "Total" written by the next literal.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "                                            <th colspan=""2"" style=""text-align: center; width: 10%;"">" & vbCrLf & "                                                "))
        inputText7 = __BuildControl__control27()
        parser.AddParsedSubObject(inputText7)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        inputHidden4 = __BuildControl__control28()
        parser.AddParsedSubObject(inputHidden4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Total" & vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & vbCrLf & "                                            <th colspan=""1""  class=""IntakeColor"">" & vbCrLf & "                                                "))
        inputText8 = __BuildControl__control29()
        parser.AddParsedSubObject(inputText8)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        inputHidden5 = __BuildControl__control30()
        parser.AddParsedSubObject(inputHidden5)
        ' The cell opened here is styled "display: none", so the Other-total box and its hidden
        ' twin added next are sent to the page but not shown, even though the boxes themselves
        ' carry no such style.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th style=""display: none;""  class=""IntakeColor"">" & vbCrLf & "                                                "))
        txtTotalOutOther = __BuildControl__control31()
        parser.AddParsedSubObject(txtTotalOutOther)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnTotalOutOther = __BuildControl__control32()
        parser.AddParsedSubObject(hdnTotalOutOther)
        ' The drainage total sits in a th spanning four columns.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""4""  class=""IntakeColor"">" & vbCrLf & "                                                "))
        txtTotalOutDrainage = __BuildControl__control33()
        parser.AddParsedSubObject(txtTotalOutDrainage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnTotalOutDrainage = __BuildControl__control34()
        parser.AddParsedSubObject(hdnTotalOutDrainage)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th  class=""IntakeColor"">" & vbCrLf & "                                                "))
        txtTotalOutUrine = __BuildControl__control35()
        parser.AddParsedSubObject(txtTotalOutUrine)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnTotalOutUrine = __BuildControl__control36()
        parser.AddParsedSubObject(hdnTotalOutUrine)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2""  class=""IntakeColor"">" & vbCrLf & "                                                "))
        txtTotalOutItemOther = __BuildControl__control37()
        parser.AddParsedSubObject(txtTotalOutItemOther)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnTotalOutItemOther = __BuildControl__control38()
        parser.AddParsedSubObject(hdnTotalOutItemOther)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            "))
        ' The bladder-irrigation cell is added as a built control rather than a literal because it
        ' needs an ID and holds its own children from control40 and control41.
        thBladderOutItem = __BuildControl__control39()
        parser.AddParsedSubObject(thBladderOutItem)
        ' This th is 5% wide and holds the output take-total box. That box is itself hidden by its
        ' own style, so the cell shows only the "Total" label added after the hidden input.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & vbCrLf & "                                            <th style=""text-align: center; width: 5%;""  class=""IntakeColor"">" & vbCrLf & "                                                "))
        txtOutTakeTotal = __BuildControl__control42()
        parser.AddParsedSubObject(txtOutTakeTotal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnOutTakeTotal = __BuildControl__control43()
        parser.AddParsedSubObject(hdnOutTakeTotal)
        ' The "Total" label closes that cell. The next th spans four columns and holds the in/out
        ' balance pair.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Total" & vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & vbCrLf & "                                            <th colspan=""4"">" & vbCrLf & "                                                "))
        txtTotalInOutBalance = __BuildControl__control44()
        parser.AddParsedSubObject(txtTotalInOutBalance)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        hdnTotalInOutBalance = __BuildControl__control45()
        parser.AddParsedSubObject(hdnTotalInOutBalance)
        ' Another stored markup block ends the second row and lays out more header cells before
        ' the bladder label cells that follow.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3786, 1608, True))
        thBladderItemIn = __BuildControl__control46()
        parser.AddParsedSubObject(thBladderItemIn)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        thBladdermlIn = __BuildControl__control47()
        parser.AddParsedSubObject(thBladdermlIn)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5394, 1507, True))
        thBladderItemOut = __BuildControl__control48()
        parser.AddParsedSubObject(thBladderItemOut)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        thBladdermlOut = __BuildControl__control49()
        parser.AddParsedSubObject(thBladdermlOut)
        ' A stored markup block comes between the bladder label cells and the final output-total
        ' box.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6901, 599, True))
        txtOutTotal = __BuildControl__control50()
        parser.AddParsedSubObject(txtOutTotal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        ' Added even though it will not render while Visible is False. It still occupies this
        ' place in the child order.
        txtInsfTransBalance = __BuildControl__control51()
        parser.AddParsedSubObject(txtInsfTransBalance)
        ' The closing literal ends the th holding txtOutTotal and closes the last header row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & "                                            " & vbCrLf & "                                        </tr>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Builds one literal whose rendered text is static HTML with data-bound values slotted between
    ''' the pieces, forming one table row of cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As DataBoundLiteralControl
        ' With 11 static strings and 10 data-bound strings, rendering interleaves them: static 0,
        ' data 0, static 1, data 1, and so on through static 10. Adding a cell means raising both
        ' counts and renumbering every later SetStaticString index.
        Dim ctrl As New DataBoundLiteralControl(11, 10)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ' Static 1 is only whitespace inside the same td, so the first cell holds two data-bound
        ' values (data 0 and data 1). Each later cell holds one value.
        ctrl.SetStaticString(1, vbCrLf & "                                            ")
        ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
        ' From here the cells alternate. A right-aligned td gets data 3, a padded td gets data 4,
        ' and so on, until data 9 lands in the last right-aligned cell opened by static 9.
        ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:right;"">" & vbCrLf & "                                             ")
        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
        ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")
        ' Static 10 closes the last td but not the tr opened in static 0, so the row's closing tag
        ' has to come from markup that follows this control.
        ctrl.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        ")
        ' The data-bound slots receive values only when the DataBinding event fires. Until
        ' DataBind reaches this control, only the static pieces render.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control53
        Return ctrl
    End Function
End Class
End Namespace

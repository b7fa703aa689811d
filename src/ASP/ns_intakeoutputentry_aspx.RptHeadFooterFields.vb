' Builds the HTML controls for a footer entry row of intake and output figures on the
' NS_IntakeOutputEntry page: text boxes for item names, hidden fields for item codes, numeric
' amount boxes, read-only total boxes and two command image buttons. Most methods create and
' return one new control each. The header-cell builders call the input builders themselves and
' attach the results as children, so those inputs exist only once the cell builder runs. Client
' behaviour hangs on CSS class names and an onkeypress handler; only the two buttons carry command
' names for the server.
Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    ''' <summary>
    ''' DebuggerNonUserCode, repeated on every builder here, marks the method as non-user code, so
    ''' with Just My Code enabled the debugger steps over these methods instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ' Setting the page as TemplateControl gives the control a template to resolve relative
        ' paths against even before it has been added to any parent.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOralItem"
        ' Values written through IAttributeAccessor go into the control's attribute collection and
        ' are rendered as given, so each string reaches the browser unchanged.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' jumpFocusToNext is on every footer input that is not disabled, while clsDictList is kept
        ' to the item-name boxes; both are hooks that only client script or styles act on.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; padding-right: 1px;")
        ' Browsers visit positive tabindex values in ascending order and elements with equal
        ' values in page order, so where footer inputs share a number (6, 7 and 14 recur below)
        ' Tab follows their markup position.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "2")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control70() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdn_FooterInOralItemCode"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control71() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOralVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        ' Starting at "0" instead of empty means the box holds a number, not an empty string, when
        ' the row is first rendered.
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        ' A browser cancels the keypress when an onkeypress handler returns false, so numDotOnly
        ' decides which typed characters are accepted; pasted text raises no keypress and is not
        ' filtered by this handler.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        ' CalcTotal is carried by the amount boxes and by the disabled total boxes alike, so
        ' script that selects by this class finds both kinds.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        ' Tabindex 3 places this box directly after the oral item name box (2) in keyboard order.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "3")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control72() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInParentialItem"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "4")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control73() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdn_FooterInParentialItemCode"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control74() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInParentialVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "5")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control75() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOtherItem"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "6")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control76() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdn_FooterInOtherItemCode"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control77() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOtherVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "6")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control79() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.ID = "txt_FooterInBladderItem"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "6")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control80() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hddr_hdnBladderIrrgn"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control78() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden

        ' Passing "th" makes the HtmlTableCell render a header tag instead of its default td.
        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterInItem"
        ' Children are appended through IParserAccessor in call order, and that order becomes
        ' their render order.
        __parser = __ctrl

        ' Each literal carries a line break and indentation so the rendered HTML keeps the spacing
        ' of the markup; between inline inputs such whitespace shows at most as one space.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        ' The child is built and then attached; the cell ends up with five children in order:
        ' literal, text box, literal, hidden field, literal.
        __ctrl1 = Me.__BuildControl__control79()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        __ctrl2 = Me.__BuildControl__control80()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control82() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.ID = "txt_FooterInBladderVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "7")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control81() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterInVal"
        __parser = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        __ctrl1 = Me.__BuildControl__control82()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control83() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInTakeTotal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 70%; padding-right: 1px;")
        ' Disabled renders the disabled attribute: the user cannot type or tab into the box, and
        ' by HTML form rules its value is left out of the posted form data, so a figure written
        ' into it by script does not reach the server through the post.
        __ctrl.Disabled = True
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        ' While disabled the box gets neither focus nor key events, so the onkeypress handler and
        ' jumpFocusToNext only take effect if script enables it.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control84() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_footerNGTOutVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "7")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control85() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutOtherVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "8")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal1"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "9")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal2"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "10")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control88() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal3"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "11")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal4"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "12")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutUrineVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "13")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control91() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutItemOtherItem"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "14")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl.TemplateControl = Me
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdn_FooterOutItemOtherItemCode"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control93() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutItemOtherVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "14")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control95() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.ID = "txt_FooterBladderOutItem"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "clsDictList jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "14")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control96() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdn_FooterBladderOutItemCode"

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterOutItem"
        __parser = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        __ctrl1 = Me.__BuildControl__control95()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        __ctrl2 = Me.__BuildControl__control96()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.ID = "txt_FooterBladderOutVal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "14")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control97() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __parser As System.Web.UI.IParserAccessor
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")

        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterOutVal"
        __parser = __ctrl

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                            "))
        __ctrl1 = Me.__BuildControl__control98()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(ChrW(13) & ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control99() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutTakeTotal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        ' display: none hides the box on screen but leaves it in the page, so script can still
        ' read or write it; together with Disabled it is neither seen, focused nor posted.
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; display: none; padding-right: 1px;")
        __ctrl.Disabled = True
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "CalcTotal jumpFocusToNext")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOutBal"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        __ctrl.Disabled = True

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control101() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterRemarks"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.Value = "0"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("style", "text-align: right; width: 85%; padding-right: 1px;")
        ' Because the box is disabled, Tab skips it despite the tabindex of 15 below, and its
        ' value is not posted.
        __ctrl.Disabled = True
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("tabindex", "15")

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control102() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        ' Applying the stylesheet theme skin first lets each property set afterwards override the
        ' skin, so the image, class, tooltip and tab index below take precedence over any skin
        ' values.
        __ctrl.ApplyStyleSheetSkin(Me)
        ' The relative ../ path is resolved against this page's directory, through the
        ' TemplateControl set above, when the image URL is rendered.
        __ctrl.ImageUrl = "../Img/OK.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        __ctrl.CommandName = "AddRow"
        __ctrl.CssClass = "NewButton listingBtn"
        __ctrl.ID = "ImagebtnAdd"
        __ctrl.ToolTip = "Add Item"
        ' TabIndex on web controls is a Short, hence the conversion; 16 and 17 place the two
        ' buttons after every footer input.
        __ctrl.TabIndex = CType(16, Short)

        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control103() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton

        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ImageUrl = "../Img/Clear.png"
        CType(__ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "padding: 2px")
        ' A handler that matches on the command name must use the exact text "ClearTxt"; the
        ' button only carries the name and does not act on it.
        __ctrl.CommandName = "ClearTxt"
        __ctrl.CssClass = "NewButton listingBtn"
        __ctrl.ID = "ImagebtnClear"
        __ctrl.ToolTip = "Clear"
        __ctrl.TabIndex = CType(17, Short)

        Return __ctrl
    End Function

End Class
End Namespace

' Creates the server controls for one footer entry row: numeric text boxes that start at "0",
' read-only total and balance boxes, item-name boxes paired with hidden code fields, a remarks
' box, and add and clear image buttons. Each builder makes one new control per call and sets its
' ID, attributes and client-side hooks. The three th-cell builders call their input builders and
' add the results as child controls, with whitespace literals between them, in the order the cell
' renders them. Tabindex values run from 6 to 17 and set the keyboard order across the row. Each
' ID becomes the element's client id and the basis of its posted field name, so renaming one
' changes both.
Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

#Region " Web Form Designer Generated Code "

    ''' <summary>
    ''' Builds the editable bladder-in value box that the thFooterBladderVal cell wraps. MaxLength 6
    ''' becomes the maxlength attribute, so the browser stops typing at six characters: "1234.5"
    ''' fits, but "12345.6" stops at "12345.".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control217() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.ID = "txt_FooterInBladderVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        ' Starting at "0" means an untouched box posts 0 rather than an empty string.
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        ' An inline onkeypress handler that returns false cancels the keystroke, so numDotOnly
        ' alone decides which keys reach the box; the same hook is set on every numeric entry box
        ' below.
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        ' CalcTotal is shared by the value and total boxes in this row but not by the balance box,
        ' so any script or style that selects on that class treats them as one group.
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "6"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds a header-style cell, since the "th" argument makes it render as a th element rather
    ''' than a td, holding only the bladder-in value box. Children render in the order
    ''' AddParsedSubObject adds them: newline, box, newline.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control216() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterBladderVal"

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        ' The CR LF and spaces carry the markup's line break and indentation into the rendered
        ' HTML; they hold no data.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl1 = Me.__BuildControl__control217()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the intake total box. Disabled = True renders the disabled attribute, and browsers
    ''' neither let the user edit a disabled input nor include it in a form submission, so this
    ''' value never comes back in posted data.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control218() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInTakeTotal"

        __ctrl.Attributes("type") = "text"
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 70%; padding-right: 1px;"
        __ctrl.Disabled = True
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the NGT output value box at tabindex 7, right after the bladder-in box at 6. Its ID
    ''' starts with a lowercase "f", unlike its neighbours, and HTML ids are case-sensitive, so
    ''' client lookups must use this exact spelling.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control219() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_footerNGTOutVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.Value = "0"
        __ctrl.MaxLength = 6
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "7"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the other-output value box at tabindex 8; apart from having no MaxLength it is set up
    ''' like the other value boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control220() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutOtherVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "8"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the first of four drain value boxes. Val1 to Val4 differ only in ID and tabindex, 9
    ''' through 12, so keep the suffix and tabindex in step when adding or removing one, or focus
    ''' order will no longer follow the numbering.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control221() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal1"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "9"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Second drain value box, tabindex 10.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control222() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal2"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "10"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Third drain value box, tabindex 11.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control223() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal3"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "11"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Fourth drain value box, tabindex 12, which hands focus on to the urine box at 13.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control224() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutDrainVal4"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "12"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the urine output value box at tabindex 13, the last box before the group that shares
    ''' tabindex 14.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control225() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutUrineVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "13"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the item-name box for the other-output item. MaxLength 4 limits it to four
    ''' characters. It and txt_FooterBladderOutItem are the only controls here with the clsDictList
    ''' class, and each has a hidden field with a matching ID ending in "Code".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control226() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutItemOtherItem"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 4
        __ctrl.Attributes("class") = "clsDictList jumpFocusToNext"
        __ctrl.Attributes("style") = "width: 70%; padding-right: 1px;"
        __ctrl.Attributes("tabindex") = "14"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden code field that goes with txt_FooterOutItemOtherItem. Unlike the disabled
    ''' totals, a hidden input is submitted with the form, so whatever client script writes here
    ''' reaches the server on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control227() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdn_FooterOutItemOtherItemCode"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the value box for the other-output item. Five controls here use tabindex 14: the two
    ''' item-name boxes, this box and txt_FooterBladderOutVal. When tabindex values are equal, the
    ''' browser moves focus among them in document order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control228() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutItemOtherVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "14"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bladder-out item-name box that the thFooterBladderItemOut cell wraps. It uses the
    ''' same four-character limit and clsDictList class as the other item-name box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control230() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.ID = "txt_FooterBladderOutItem"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 4
        __ctrl.Attributes("style") = "width: 70%; padding-right: 1px;"
        __ctrl.Attributes("class") = "clsDictList jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "14"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden code field paired with txt_FooterBladderOutItem; it is added to the same
    ''' cell right after that box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control231() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdn_FooterBladderOutItemCode"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bladder-out item cell: whitespace, the item-name box, whitespace, the hidden code
    ''' field, whitespace. Both inputs share this th as their parent, so script can reach the hidden
    ''' field from the visible box within the cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control229() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterBladderItemOut"

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl1 = Me.__BuildControl__control230()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl2 = Me.__BuildControl__control231()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bladder-out value box. It has the same four attributes as the other value boxes,
    ''' set in a different order, which does not change the rendered result.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control233() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.ID = "txt_FooterBladderOutVal"

        __ctrl.Attributes("type") = "text"
        __ctrl.MaxLength = 6
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        __ctrl.Attributes("tabindex") = "14"
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds a hidden field that sits next to the bladder-out value box in its cell; it is posted
    ''' with the form, while the disabled totals are not.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control234() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.Attributes("type") = "hidden"
        __ctrl.ID = "hdn_FooterBladderOutVal"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the bladder-out value cell with the same layout as thFooterBladderItemOut: visible
    ''' box first, then its hidden field, each set off by whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control232() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.ID = "thFooterBladderValOut"

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __parser As System.Web.UI.IParserAccessor
        __parser = CType(__ctrl, System.Web.UI.IParserAccessor)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl1 = Me.__BuildControl__control233()
        __parser.AddParsedSubObject(__ctrl1)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        __ctrl2 = Me.__BuildControl__control234()
        __parser.AddParsedSubObject(__ctrl2)

        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the output total box. Like the intake total it is disabled, so the user cannot type
    ''' in it and its content is not included in the posted form.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control235() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterOutTakeTotal"

        __ctrl.Attributes("type") = "text"
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 85%; padding-right: 1px;"
        __ctrl.Disabled = True
        __ctrl.Attributes("onkeypress") = "return numDotOnly(event);"
        __ctrl.Attributes("class") = "CalcTotal jumpFocusToNext"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the intake/output balance box. It is disabled and has no tabindex and no CalcTotal
    ''' class, so it takes no keyboard focus and is left out of the CalcTotal group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control236() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.ID = "txt_FooterInOutBal"

        __ctrl.Attributes("type") = "text"
        __ctrl.Value = "0"
        __ctrl.Attributes("style") = "text-align: right; width: 65%;"
        __ctrl.Disabled = True
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the free-text remarks box. It has no onkeypress filter, so any characters are
    ''' accepted up to the MaxLength of 50, and it sits at tabindex 15, between the value boxes and
    ''' the buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control237() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.TemplateControl = Me
        __ctrl.Attributes("type") = "text"
        __ctrl.ID = "txt_FooterRemarks"

        __ctrl.MaxLength = 50
        __ctrl.Attributes("class") = "jumpFocusToNext"
        __ctrl.Attributes("style") = "width: 70%;"
        __ctrl.Attributes("tabindex") = "15"
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the add button. ApplyStyleSheetSkin runs before the explicit settings, so the values
    ''' set below override any matching skin from the page's style sheet theme.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control238() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))

        __ctrl.ImageUrl = "../Img/OK.png"
        __ctrl.Attributes("Style") = "padding: 1px"
        ' Clicking posts back and raises Command with the name "AddRow"; ImageButton also bubbles
        ' that event to its parent controls, so a container handler can tell this button apart by
        ' name.
        __ctrl.CommandName = "AddRow"
        __ctrl.CssClass = "NewButton listingBtn jumpFocusToNext"
        __ctrl.ID = "ImagebtnAdd"
        __ctrl.ToolTip = "Add Item"
        ' WebControl.TabIndex is a Short, so the value is converted; 16 puts the button right
        ' after the remarks box.
        __ctrl.TabIndex = CType(16, Short)
        Return __ctrl
    End Function

    ''' <summary>
    ''' Builds the clear button in the same way as the add button. Its command name is "ClearTxt",
    ''' and tabindex 17 makes it the last stop in the row's keyboard order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control239() As System.Web.UI.WebControls.ImageButton
        Dim __ctrl As System.Web.UI.WebControls.ImageButton

        __ctrl = New System.Web.UI.WebControls.ImageButton
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(CType(Me, System.Web.UI.Page))

        __ctrl.ImageUrl = "../Img/Clear.png"
        __ctrl.Attributes("Style") = "padding: 1px"
        __ctrl.CommandName = "ClearTxt"
        __ctrl.CssClass = "NewButton listingBtn jumpFocusToNext"
        __ctrl.ID = "ImagebtnClear"
        __ctrl.ToolTip = "Clear"
        __ctrl.TabIndex = CType(17, Short)
        Return __ctrl
    End Function

#End Region

End Class
End Namespace

Option Explicit On


Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    ''' <summary>
    ''' Fills the ten data-bound slots of the row's leading literal when the Repeater binds an item.
    ''' The sender is that literal; its BindingContainer is the RepeaterItem being bound, and that
    ''' item's DataItem is the current row. DataItem is typed Object, so each lookup by field name
    ''' is late-bound and resolved at run time against whatever row object the Repeater was given.
    ''' Slot indexes must match the order of the gaps between the literal's static strings: slot 0
    ''' renders after static string 0, slot 1 after static string 1, and so on.
    ''' </summary>
    Public Sub __DataBind__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString turns Nothing or DBNull into an empty string, so a missing value
        ' renders as an empty cell rather than failing. HtmlEncode makes characters such as < or &
        ' in the value show as text instead of being parsed as markup.
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("SlNo"), System.Globalization.CultureInfo.CurrentCulture)))
        ' This is the only slot left unencoded, because it has to emit real image markup. When
        ' InfusionCheck is 0 the slot is empty. For any other value the img tag is written raw, so
        ' the same ImgInfusion id appears once in every such row. IIf evaluates both branches
        ' before choosing, which costs nothing here because both are constant strings.
        target.SetDataBoundString(1, System.Convert.ToString(IIf(container.DataItem("InfusionCheck") = 0, "", "<img id=ImgInfusion src='../img/icon_to_do.gif' />"), System.Globalization.CultureInfo.CurrentCulture))
        ' Each remaining slot follows the same pattern: read one named field, convert it with the
        ' current culture, and HTML-encode it. For example, a time value is formatted by the
        ' server's current culture before it is encoded.
        target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("InOutTime"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("IntakeNGT"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OralInItem"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OralInItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ParentInItem"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ParentInItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OtherInItem"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OtherInItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control55() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        ' The slot is filled only when DataBinding fires for this control, which happens as the
        ' Repeater binds each item. Until then the slot is empty.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control55

        Return ctrl
    End Function

    ''' <summary>
    ''' Puts the row's BladderInItem text into the single slot of the literal built just above,
    ''' HTML-encoded.
    ''' </summary>
    Public Sub __DataBind__control55(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("BladderInItem"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control54() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Associating the cell with the page lets it resolve things that depend on its template
        ' owner, such as relative URLs.
        ctrl.TemplateControl = Me

        ctrl.Attributes("style") = "padding-left: 5px;"

        ctrl.ID = "tdBladderInItem"

        Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control55()
        ' Adds the data-bound literal as the cell's only child. Casting to IParserAccessor mirrors
        ' how parsed markup adds children, so the literal renders between the cell's opening and
        ' closing td tags.
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)

        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control57() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control57

        Return ctrl
    End Function

    Public Sub __DataBind__control57(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("BladderInItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.TemplateControl = Me

        ctrl.Attributes("style") = "text-align: right"

        ctrl.ID = "tdBladderInVal"

        Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control57()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)

        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control58() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(11, 10)

        ctrl.TemplateControl = Me

        ctrl.SetStaticString(0, vbCrLf & "                                        <td style=""text-align: right"" colspan=""2"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ' The cell opened here holds slot 2, OtherOutVal. Its display: none keeps the value in the
        ' page but hides it from view.
        ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; display: none;"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ' This cell is left-padded rather than right-aligned because slot 8 holds an item name
        ' (OtherOutItem), not a number.
        ctrl.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control58

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds the ten slots of the literal above in cell order. Slot 0 is InTotal, in the two-column
    ''' cell. Slots 1 to 7 are the output values. Slots 8 and 9 are the other-output item name and
    ''' its value.
    ''' </summary>
    Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("InTotal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("NGTOutVal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OtherOutVal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(3, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("DrainOutVal1"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(4, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("DrainOutVal2"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(5, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("DrainOutVal3"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(6, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("DrainOutVal4"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(7, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("UrineOutVal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(8, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OtherOutItem"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(9, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OtherOutItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control60() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control60

        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the bladder-output item literal with BladderOutItem.
    ''' </summary>
    Public Sub __DataBind__control60(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("BladderOutItem"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.TemplateControl = Me

        ctrl.Attributes("style") = "padding-left: 5px;"

        ctrl.ID = "tdBladderOutItem"

        Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control60()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)

        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control62() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control62

        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the bladder-output value literal with BladderOutItemVal.
    ''' </summary>
    Public Sub __DataBind__control62(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("BladderOutItemVal"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.TemplateControl = Me

        ctrl.Attributes("style") = "text-align: right"

        ctrl.ID = "tdBladderOutVal"

        Dim literal As System.Web.UI.DataBoundLiteralControl = __BuildControl__control62()
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(literal)

        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control63() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(4, 3)

        ctrl.TemplateControl = Me

        ctrl.SetStaticString(0, vbCrLf & "                                        <td style=""text-align: right"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: center"">" & vbCrLf & "                                            ")

        ' Remarks span three columns and are left-aligned, because the slot holds free text rather
        ' than a number.
        ctrl.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""padding-left: 5px; text-align: left;"" colspan=""3"">" & vbCrLf & "                                            ")

        ctrl.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""width: 10px"">" & vbCrLf & "                                            ")

        AddHandler ctrl.DataBinding, AddressOf __DataBind__control63

        Return ctrl
    End Function

    ''' <summary>
    ''' Slot 0 is OutTotal, slot 1 is ItemInOutBal (centred), and slot 2 is Remarks. All three are
    ''' encoded, so remarks text containing markup is shown literally.
    ''' </summary>
    Public Sub __DataBind__control63(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("OutTotal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("ItemInOutBal"), System.Globalization.CultureInfo.CurrentCulture)))
        target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(container.DataItem("Remarks"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control64() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me

        ' Applies any skin the page's theme defines for ImageButton, before the explicit
        ' properties below are set.
        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ImageUrl = "../Img/Edit.png"

        ctrl.Attributes("Style") = "padding: 2px"

        ctrl.CommandName = "EditRow"

        ctrl.CssClass = "NewButton"

        ctrl.ID = "DietListingimgEdit"

        ctrl.ToolTip = "Edit Item"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control64

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the row's ItemSlno into CommandArgument at bind time, so the postback carries the key
    ''' of the row that was clicked. If ItemSlno is Nothing or DBNull, the argument becomes an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control64(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = System.Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control65() As System.Web.UI.WebControls.ImageButton
        Dim ctrl As System.Web.UI.WebControls.ImageButton

        ctrl = New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me

        ctrl.ApplyStyleSheetSkin(Me)

        ctrl.ID = "DietListingimgDelete"

        ctrl.Attributes("title") = "Clear"

        ctrl.Attributes("Style") = "padding: 0px; cursor: pointer;"

        ctrl.CssClass = "NewButton"

        ctrl.ImageUrl = "../Img/Clear.png"

        ctrl.ToolTip = "Delete Row"

        ctrl.CommandName = "DeleteRow"

        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control65

        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the delete button's CommandArgument to the same ItemSlno key used by the edit button,
    ''' so both commands identify the row the same way.
    ''' </summary>
    Public Sub __DataBinding__control65(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.CommandArgument = System.Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control52(ByVal __ctrl As System.Web.UI.Control)
        Dim rowLiteral As System.Web.UI.DataBoundLiteralControl = __BuildControl__control53()
        Dim bladderInItemCell, bladderInValCell As System.Web.UI.HtmlControls.HtmlTableCell
        Dim inTotalsLiteral As System.Web.UI.DataBoundLiteralControl
        Dim bladderOutItemCell, bladderOutValCell As System.Web.UI.HtmlControls.HtmlTableCell
        Dim outTotalsLiteral As System.Web.UI.DataBoundLiteralControl
        Dim editButton, deleteButton As System.Web.UI.WebControls.ImageButton
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The leading literal goes in first; its bound slots are filled by the handler at the top
        ' of this class.
        parser.AddParsedSubObject(rowLiteral)
        bladderInItemCell = __BuildControl__control54()
        parser.AddParsedSubObject(bladderInItemCell)
        ' Plain whitespace between the two server-side cells, so the rendered HTML keeps the
        ' markup's indentation. It has no effect on layout.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        bladderInValCell = __BuildControl__control56()
        parser.AddParsedSubObject(bladderInValCell)
        ' Placed directly after the bladder-intake value cell, so the totals and output cells
        ' follow it in the same row.
        inTotalsLiteral = __BuildControl__control58()
        parser.AddParsedSubObject(inTotalsLiteral)
        bladderOutItemCell = __BuildControl__control59()
        parser.AddParsedSubObject(bladderOutItemCell)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))
        bladderOutValCell = __BuildControl__control61()
        parser.AddParsedSubObject(bladderOutValCell)
        ' The output-totals literal ends with an open td, so the edit button added next renders
        ' inside that cell.
        outTotalsLiteral = __BuildControl__control63()
        parser.AddParsedSubObject(outTotalsLiteral)
        editButton = __BuildControl__control64()
        parser.AddParsedSubObject(editButton)
        ' Closes the td that holds the edit button and opens the narrow td for the delete button.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class='' style=""width: 10px"">" & vbCrLf & "                                            "))
        deleteButton = __BuildControl__control65()
        parser.AddParsedSubObject(deleteButton)
        ' Closes the delete button's td and then the table row, ending the markup for this
        ' Repeater item.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
    End Sub

    '''<summary>
    '''txt_FooterTime control.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control67() As System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the time input as an HTML input server control, with no data-binding handler. Its
        ' class names are only set as attributes, so behaviour such as marking the field as
        ' mandatory or moving focus to the next field comes from whatever stylesheet or script
        ' uses those classes.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me

        ctrl.Attributes("type") = "text"

        ctrl.ID = "txt_FooterTime"

        ctrl.Attributes("class") = "Mandatory jumpFocusToNext"

        ctrl.Attributes("style") = "width: 85%; padding-right: 1px;"

        ' Tab index 1 puts this field first in keyboard order. The NGT intake field below follows
        ' with tab index 2.
        ctrl.Attributes("tabindex") = "1"

        ' The placeholder is only a visual hint; nothing here checks that the entered value
        ' matches that format.
        ctrl.Attributes("placeholder") = "dd/MM/yyyy HH:MM AM/PM"

        Return ctrl
    End Function

    '''<summary>
    '''txtIntakeNGTItem control.
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control68() As System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the NGT intake input. Its text is right-aligned like the numeric cells in the
        ' rows, and it uses tab index 2, so focus moves here straight after the time field.
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me

        ctrl.ID = "txtIntakeNGTItem"

        ctrl.Attributes("type") = "text"

        ctrl.Attributes("class") = "jumpFocusToNext"

        ctrl.Attributes("style") = "width: 70%; padding-right: 1px;text-align:right;"

        ctrl.Attributes("tabindex") = "2"

        Return ctrl
    End Function

End Class
End Namespace

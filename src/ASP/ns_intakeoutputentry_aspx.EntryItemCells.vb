Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ns_intakeoutputentry_aspx
        Inherits Global.NS_IntakeOutputEntry

        ''' <summary>
        ''' Copies the current row's Remarks field into the hidden input when its repeater item
        ''' data-binds. The sender is the input itself, and its BindingContainer is the RepeaterItem
        ''' whose DataItem holds the row. DataItem is typed Object, so the ("Remarks") lookup is
        ''' resolved late through that object's default indexer, and the field name must exist
        ''' there. Convert.ToString turns Nothing or DBNull into an empty string, so a missing
        ''' remark gives value="" rather than an error.
        ''' </summary>
        Public Sub __DataBinding__control177(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            ' Formatting uses the request thread's culture, so a number such as 12.5 becomes
            ' "12,5" under a culture whose decimal separator is a comma. The same holds for every
            ' Convert.ToString call in this class.
            hidden.Value = Convert.ToString(container.DataItem("Remarks"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the hidInTotal hidden input for one repeater item. TemplateControl points the
        ''' control at this page as its owning template. The type attribute is written through
        ''' IAttributeAccessor so it renders as a plain markup attribute. The DataBinding handler is
        ''' attached before the control is returned, so the value is filled when the item is bound,
        ''' not when the control is built.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control178() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            ' Each repeater item is a naming container, so this same ID repeats in every row while
            ' the rendered client IDs stay distinct per item.
            hidden.ID = "hidInTotal"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control178
            Return hidden
        End Function

        ''' <summary>
        ''' Fills hidInTotal with the row's InTotal field. The same field is also shown as visible
        ''' text in the totals literal from __BuildControl__control189, so the hidden copy carries
        ''' the unencoded, culture-formatted value alongside the displayed one.
        ''' </summary>
        Public Sub __DataBinding__control178(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("InTotal"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hidOutTotal the same way as hidInTotal, wiring __DataBinding__control179 so the
        ''' value arrives when the item is bound.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control179() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidOutTotal"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control179
            Return hidden
        End Function

        ''' <summary>
        ''' Stores OutTotal in hidOutTotal. Unlike InTotal, OutTotal is not rendered in any visible
        ''' cell in these methods, so this hidden input is the only place here where the item's
        ''' OutTotal reaches the page.
        ''' </summary>
        Public Sub __DataBinding__control179(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("OutTotal"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdn_BladderOutItem. The same BladderOutItem field is also displayed in the
        ''' tdBladderOutItem cell from __BuildControl__control190: raw here in the hidden value, and
        ''' HTML-encoded there as cell text.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control180() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdn_BladderOutItem"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control180
            Return hidden
        End Function

        ''' <summary>
        ''' Binds BladderOutItem into hdn_BladderOutItem; an empty or DBNull field gives an empty
        ''' value.
        ''' </summary>
        Public Sub __DataBinding__control180(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("BladderOutItem"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdn_BladderOutItemCode, whose handler stores the item's code field next to the
        ''' item name and value kept in the neighbouring hidden inputs.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control181() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdn_BladderOutItemCode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control181
            Return hidden
        End Function

        ''' <summary>
        ''' Stores BladderOutItemCode. This field is not rendered as visible text in any literal
        ''' here, so among these methods the hidden input is its only carrier on the page.
        ''' </summary>
        Public Sub __DataBinding__control181(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("BladderOutItemCode"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdn_BladderOutItemVal, wired to __DataBinding__control182.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control182() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdn_BladderOutItemVal"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control182
            Return hidden
        End Function

        ''' <summary>
        ''' Copies BladderOutItemVal into the hidden input, formatted with the current culture.
        ''' </summary>
        Public Sub __DataBinding__control182(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("BladderOutItemVal"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds hdnIntakeNGT. Its handler mirrors the IntakeNGT field, which is also shown as
        ''' encoded text in the row literal from __BuildControl__control184.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control183() As HtmlInputHidden
            Dim hidden As HtmlInputHidden = New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnIntakeNGT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control183
            Return hidden
        End Function

        ''' <summary>
        ''' Stores IntakeNGT raw, while the visible copy in __DataBind__control184 goes through
        ''' HtmlEncode. For a value such as "5&lt;", the Value property holds "5&lt;" while the cell
        ''' text renders as "5&amp;lt;".
        ''' </summary>
        Public Sub __DataBinding__control183(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("IntakeNGT"), CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the literal that renders the intake half of a row as one block of text. A
        ''' DataBoundLiteralControl with 11 static and 10 bound strings renders them interleaved:
        ''' static 0, bound 0, static 1, bound 1, and so on, ending with static 10. So bound slots 0
        ''' and 1 (serial number and infusion icon) fall in a cell opened before this literal.
        ''' Static 2 closes that cell and opens the next, and static 10 closes the cell after
        ''' OtherInItemVal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control184() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(11, 10)
            literal.TemplateControl = Me
            ' The static slots hold only the fixed markup and whitespace between values. Slot n of
            ' the static strings and slot n of the bound strings render as a pair, so changing the
            ' column layout means editing these strings and the matching bound indices in
            ' __DataBind__control184 together.
            literal.SetStaticString(0, vbCrLf & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                            ")
            literal.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:right;"">" & vbCrLf & "                                             ")
            literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(5, vbCrLf & "                                        </td>                                        " & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px; text-align: right"">" & vbCrLf & "                                            ")
            literal.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""padding-left: 5px; text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        ")
            ' Only the bound slots change per item; the static strings are set once here, at build
            ' time.
            AddHandler literal.DataBinding, AddressOf __DataBind__control184
            Return literal
        End Function

        ''' <summary>
        ''' Fills the ten bound slots of the intake literal from the current row. Every text field
        ''' passes through HtmlEncode, so characters such as &lt; and &amp; in stored values render
        ''' as text. Slot 1 is the exception, because it emits markup on purpose.
        ''' </summary>
        Public Sub __DataBind__control184(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("SlNo"), CultureInfo.CurrentCulture)))
            ' InfusionCheck decides whether the icon appears: a row value of 0 gives an empty
            ' string, and any other value, such as 1, emits the img tag. The comparison is
            ' late-bound, so it follows VB's Object comparison rules for whatever type the field
            ' holds. The tag is not encoded, since it must render as markup.
            literal.SetDataBoundString(1, Convert.ToString(IIf(container.DataItem("InfusionCheck") = 0, "", "<img id=ImgInfusion src='../img/icon_to_do.gif' />"), CultureInfo.CurrentCulture))
            ' Slots 2 through 9 follow the cell order laid out by static strings 2 through 9: the
            ' time, the NGT intake, then the OralInItem, ParentInItem and OtherInItem fields, each
            ' followed by its Val field.
            literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("InOutTime"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("IntakeNGT"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OralInItem"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OralInItemVal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ParentInItem"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(7, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("ParentInItemVal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(8, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OtherInItem"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(9, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OtherInItemVal"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Builds the literal placed inside tdBladderInItem: two static whitespace strings around
        ''' one bound slot, rendered as static 0, then BladderInItem, then static 1.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control186() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control186
            Return literal
        End Function

        ''' <summary>
        ''' Writes the HTML-encoded BladderInItem field into the single bound slot.
        ''' </summary>
        Public Sub __DataBind__control186(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("BladderInItem"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Builds the tdBladderInItem cell as a server-side HtmlTableCell rather than static text.
        ''' This way the cell carries an ID within each repeater item and its style renders as a
        ''' real attribute. __BuildControl__control186 runs inside it to supply the child literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control185() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding-left: 5px; text-align: right")
            cell.ID = "tdBladderInItem"
            Dim literal As DataBoundLiteralControl = __BuildControl__control186()
            ' AddParsedSubObject through IParserAccessor adds the literal as the cell's child. It
            ' therefore renders between the cell's opening and closing tags and receives
            ' DataBinding when the item is bound.
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the inner literal for tdBladderInVal, with the same shape of two static strings
        ''' around one bound slot as the bladder item literal.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control188() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control188
            Return literal
        End Function

        ''' <summary>
        ''' Writes the encoded BladderInItemVal into the value cell.
        ''' </summary>
        Public Sub __DataBind__control188(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("BladderInItemVal"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Builds the right-aligned tdBladderInVal cell, which holds the literal from
        ''' __BuildControl__control188.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control187() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            cell.ID = "tdBladderInVal"
            Dim literal As DataBoundLiteralControl = __BuildControl__control188()
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds the literal for the totals and output half of the row, again with 11 static and
        ''' 10 bound strings interleaved. Static 0 opens a two-column cell, so the InTotal value
        ''' spans two columns. Static 2 opens a cell styled display: none, so OtherOutVal is sent in
        ''' the HTML but not shown. Static 10 closes the last cell.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control189() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(11, 10)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & vbCrLf & "                                    " & vbCrLf & "                                        <td style=""text-align: right;"" colspan=""2"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; display: none;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(3, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(5, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(6, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(7, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(8, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right; padding-left: 5px;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(9, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align: right;"">" & vbCrLf & "                                            ")
            literal.SetStaticString(10, vbCrLf & "                                        </td>" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control189
            Return literal
        End Function

        ''' <summary>
        ''' Fills the output columns in this order: slot 0 InTotal, then NGTOutVal, the hidden
        ''' OtherOutVal, DrainOutVal1 to DrainOutVal4, UrineOutVal, and the OtherOutItem name
        ''' followed by its value. All are HTML-encoded and culture-formatted, and a DBNull field
        ''' renders as an empty cell.
        ''' </summary>
        Public Sub __DataBind__control189(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            ' InTotal is the same field that hidInTotal stores unencoded. For a value of 1500.5
            ' under a comma-decimal culture, both the cell text and the hidden value read
            ' "1500,5".
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("InTotal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("NGTOutVal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OtherOutVal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("DrainOutVal1"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(4, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("DrainOutVal2"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("DrainOutVal3"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("DrainOutVal4"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(7, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("UrineOutVal"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(8, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OtherOutItem"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(9, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("OtherOutItemVal"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Builds the child literal for tdBladderOutItem, with the same shape as the bladder intake
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control191() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control191
            Return literal
        End Function

        ''' <summary>
        ''' Writes the encoded BladderOutItem text; the raw value of the same field is kept in
        ''' hdn_BladderOutItem.
        ''' </summary>
        Public Sub __DataBind__control191(ByVal sender As Object, ByVal e As EventArgs)
            Dim container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("BladderOutItem"), CultureInfo.CurrentCulture)))
        End Sub

        ''' <summary>
        ''' Builds the tdBladderOutItem server cell with left padding and right alignment, taking
        ''' its content from __BuildControl__control191.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control190() As HtmlTableCell
            Dim cell As HtmlTableCell = New HtmlTableCell("td")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "padding-left: 5px; text-align: right")
            cell.ID = "tdBladderOutItem"
            Dim literal As DataBoundLiteralControl = __BuildControl__control191()
            Dim parser As IParserAccessor = CType(cell, IParserAccessor)
            ' The literal becomes the cell's only child, so the cell renders exactly its
            ' whitespace and the bound item text.
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        ''' <summary>
        ''' Builds another single-slot literal with the same whitespace pair. Its one bound slot is
        ''' left to the __DataBind__control193 handler wired here, which runs when the item
        ''' data-binds.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control193() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control193
            Return literal
        End Function
    End Class
End Namespace

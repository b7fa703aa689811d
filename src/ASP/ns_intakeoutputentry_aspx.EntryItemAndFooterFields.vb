Option Explicit On


Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    '''<summary>
    '''__BuildControl__control193 control.
    '''</summary>
    Public Sub __DataBind__control193(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' BindingContainer is the RepeaterItem that holds this literal, so the cast throws
        ' InvalidCastException if the literal is ever placed outside a Repeater template. The
        ' item's DataItem is the source record for the current row.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Slot 0 is the only data-bound slot in this literal, and it is written between the
        ' literal's static strings. The lookup on DataItem is late-bound by column name.
        ' Convert.ToString turns a null or DBNull value into an empty string. Numbers use the
        ' request thread's culture, so 12.5 prints as "12,5" under a comma-decimal culture.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("BladderOutItemVal"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    '''<summary>
    '''__BuildControl__control192 control.
    '''</summary>
    Private Function __BuildControl__control192() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Builds the server-side td for the bladder output value. Because it is an HtmlTableCell
        ' rather than plain markup, page code can reach it by ID in each row.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Sets this page as the control's template owner. ASP.NET uses that owner for things such
        ' as resolving relative paths and locating the page during binding.
        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("style", "text-align: right;")
        ' RepeaterItem is a naming container, so the rendered id gets the item's prefix. That
        ' keeps the id distinct in each row even though every row uses the same ID.
        ctrl.ID = "tdBladderOutVal"

        ' The value literal becomes the cell's only child, so whatever __DataBind__control193
        ' writes into it is the entire content of the td.
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control193
        Dim __parser As System.Web.UI.IParserAccessor = ctrl
        __parser.AddParsedSubObject(__ctrl)

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control194 control.
    '''</summary>
    Private Function __BuildControl__control194() As System.Web.UI.DataBoundLiteralControl
        ' The arguments are 4 static strings and 3 data-bound strings, which render alternately:
        ' static 0, bound 0, static 1, bound 1, static 2, bound 2, static 3. Here that becomes a
        ' td with OutTotal, a td with ItemInOutBal, a td with Remarks, and then an opening td.
        Dim ctrl As New System.Web.UI.DataBoundLiteralControl(4, 3)
        ctrl.TemplateControl = Me

        ' Static slot 0 opens the right-aligned cell that will hold OutTotal (data slot 0). The CR
        ' LF pairs and spaces only reproduce markup indentation and do not affect layout.
        ctrl.SetStaticString(0, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: right;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        ' Closes the OutTotal cell and opens the centred cell for ItemInOutBal (data slot 1).
        ctrl.SetStaticString(1, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: center;"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        ' Closes the balance cell and opens a left-aligned cell spanning three columns for the
        ' remarks text (data slot 2).
        ctrl.SetStaticString(2, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td style=""text-align: left; padding-left: 5px;"" colspan=""3"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")
        ' The last static string closes the remarks cell and opens a 10px-wide td. That td is left
        ' open on purpose: the edit ImageButton is added next in __BuildControl__control146, and
        ' the literal after it closes the td. Reordering those children breaks the row markup.
        ctrl.SetStaticString(3, "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td class='' style=""width: 10px"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            ")

        ' The three data-bound slots stay empty until the item is data-bound, which raises
        ' DataBinding on this literal and runs __DataBind__control194.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control194

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control194 control.
    '''</summary>
    Public Sub __DataBind__control194(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        ' Same cast as the other binders: the literal must sit inside a RepeaterItem, or the cast
        ' throws.
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' OutTotal and ItemInOutBal are inserted as converted text, formatted by the current
        ' culture. A null or DBNull value gives an empty cell.
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("OutTotal"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("ItemInOutBal"), System.Globalization.CultureInfo.CurrentCulture))
        ' Only Remarks is HTML-encoded before insertion, so free text such as "a<b & c" renders
        ' literally as "a&lt;b &amp; c" and is not parsed as markup.
        target.SetDataBoundString(2, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("Remarks"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    '''<summary>
    '''__BuildControl__control195 control.
    '''</summary>
    Private Function __BuildControl__control195() As System.Web.UI.WebControls.ImageButton
        ' Builds the per-row edit button. When clicked, an ImageButton posts back and raises its
        ' Command event, which bubbles up to the Repeater's ItemCommand with this button's
        ' CommandName and CommandArgument.
        Dim ctrl As New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before any property is set, so the explicit values below
        ' (image, CSS class, tooltip) override whatever the theme skin supplies.
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ' The relative image path is resolved against the directory of the page that owns the
        ' control, which is set through TemplateControl above.
        ctrl.ImageUrl = "../Img/Edit.png"
        ctrl.Attributes.Add("Style", "padding: 2px")
        ' ItemCommand handlers tell buttons apart only by this string. "EditRow" must match the
        ' value the handler compares against, including case, unless the comparison ignores case.
        ctrl.CommandName = "EditRow"
        ctrl.CssClass = "NewButton"
        ' This ID repeats in every row, but because each RepeaterItem is a naming container,
        ' FindControl on a given item returns that row's button.
        ctrl.ID = "DietListingimgEdit"
        ctrl.ToolTip = "Edit Item"
        ' CommandArgument depends on the row's data, so it is filled in during binding rather than
        ' here.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control195

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control195 control.
    '''</summary>
    Public Sub __DataBinding__control195(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Stores the row's ItemSlno as a string, for example 17 becomes "17", so the command
        ' handler can identify which row was clicked. A null or DBNull value yields an empty
        ' argument.
        target.CommandArgument = System.Convert.ToString(Container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control196 control.
    '''</summary>
    Private Function __BuildControl__control196() As System.Web.UI.WebControls.ImageButton
        ' Builds the per-row delete button, which follows the same Command/ItemCommand path as the
        ' edit button but with its own CommandName.
        Dim ctrl As New System.Web.UI.WebControls.ImageButton

        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DietListingimgDelete"
        ctrl.Attributes.Add("title", "Clear")
        ctrl.Attributes.Add("Style", "padding: 0px; cursor: pointer;")
        ctrl.CssClass = "NewButton"
        ctrl.ImageUrl = "../Img/Clear.png"
        ctrl.ToolTip = "Delete Row"
        ' "DeleteRow" is the only value that separates this button from the edit button in the
        ' command handler, since both carry the same argument.
        ctrl.CommandName = "DeleteRow"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control196

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control196 control.
    '''</summary>
    Public Sub __DataBinding__control196(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.WebControls.ImageButton = CType(sender, System.Web.UI.WebControls.ImageButton)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Uses the same ItemSlno key as the edit button, so a handler receiving either command
        ' gets an identical argument and must branch on CommandName.
        target.CommandArgument = System.Convert.ToString(Container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    '''<summary>
    '''__BuildControl__control146 control.
    '''</summary>
    Private Sub __BuildControl__control146(ByVal __ctrl As System.Web.UI.Control)
        ' Fills the container passed in (one repeated item) by adding children through
        ' IParserAccessor. Each child is appended to the container's Controls collection, and that
        ' order is the order in which the HTML renders.
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl

        ' The first child is the data-bound literal from __BuildControl__control147. Its output
        ' comes before all the hidden fields in every row.
        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control147
        __parser.AddParsedSubObject(__ctrl1)

        ' Starting here, 36 hidden inputs (built by control148 through control183) are appended
        ' one after another. Each is followed by a whitespace literal except the last. They carry
        ' per-row values in the form post.
        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control148
        __parser.AddParsedSubObject(__ctrl2)
        ' Whitespace-only literal that reproduces indentation between the hidden inputs. Removing
        ' it does not change behaviour, only the rendered source.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control149
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control150
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control151
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control152
        __parser.AddParsedSubObject(__ctrl6)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control153
        __parser.AddParsedSubObject(__ctrl7)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control154
        __parser.AddParsedSubObject(__ctrl8)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control155
        __parser.AddParsedSubObject(__ctrl9)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control156
        __parser.AddParsedSubObject(__ctrl10)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control157
        __parser.AddParsedSubObject(__ctrl11)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control158
        __parser.AddParsedSubObject(__ctrl12)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control159
        __parser.AddParsedSubObject(__ctrl13)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl14 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control160
        __parser.AddParsedSubObject(__ctrl14)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl15 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control161
        __parser.AddParsedSubObject(__ctrl15)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl16 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control162
        __parser.AddParsedSubObject(__ctrl16)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl17 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control163
        __parser.AddParsedSubObject(__ctrl17)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl18 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control164
        __parser.AddParsedSubObject(__ctrl18)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl19 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control165
        __parser.AddParsedSubObject(__ctrl19)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl20 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control166
        __parser.AddParsedSubObject(__ctrl20)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl21 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control167
        __parser.AddParsedSubObject(__ctrl21)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl22 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control168
        __parser.AddParsedSubObject(__ctrl22)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl23 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control169
        __parser.AddParsedSubObject(__ctrl23)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl24 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control170
        __parser.AddParsedSubObject(__ctrl24)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl25 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control171
        __parser.AddParsedSubObject(__ctrl25)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl26 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control172
        __parser.AddParsedSubObject(__ctrl26)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl27 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control173
        __parser.AddParsedSubObject(__ctrl27)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl28 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control174
        __parser.AddParsedSubObject(__ctrl28)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl29 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control175
        __parser.AddParsedSubObject(__ctrl29)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl30 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control176
        __parser.AddParsedSubObject(__ctrl30)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl31 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control177
        __parser.AddParsedSubObject(__ctrl31)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl32 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control178
        __parser.AddParsedSubObject(__ctrl32)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl33 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control179
        __parser.AddParsedSubObject(__ctrl33)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl34 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control180
        __parser.AddParsedSubObject(__ctrl34)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl35 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control181
        __parser.AddParsedSubObject(__ctrl35)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl36 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control182
        __parser.AddParsedSubObject(__ctrl36)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                             "))

        Dim __ctrl37 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control183
        __parser.AddParsedSubObject(__ctrl37)

        ' Control184, cells 185 and 187, literal 189 and cell 190 are interleaved with literals.
        ' Each literal's static strings open or close the td elements around the server cells, so
        ' the relative order of these children has to be kept.
        Dim __ctrl38 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control184
        __parser.AddParsedSubObject(__ctrl38)

        Dim __ctrl39 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control185
        __parser.AddParsedSubObject(__ctrl39)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        Dim __ctrl40 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control187
        __parser.AddParsedSubObject(__ctrl40)

        Dim __ctrl41 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control189
        __parser.AddParsedSubObject(__ctrl41)

        Dim __ctrl42 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control190
        __parser.AddParsedSubObject(__ctrl42)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        ' The bladder output cell (tdBladderOutVal) comes before the literal from control194,
        ' whose first static string opens the next td for OutTotal.
        Dim __ctrl43 As System.Web.UI.HtmlControls.HtmlTableCell = Me.__BuildControl__control192
        __parser.AddParsedSubObject(__ctrl43)

        Dim __ctrl44 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control194
        __parser.AddParsedSubObject(__ctrl44)

        ' The edit button lands inside the 10px td that the control194 literal opened with its
        ' last static string.
        Dim __ctrl45 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control195
        __parser.AddParsedSubObject(__ctrl45)
        ' Closes the edit button's td and opens a second 10px td for the delete button.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        <td class='' style=""width: 10px"">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl46 As System.Web.UI.WebControls.ImageButton = Me.__BuildControl__control196
        __parser.AddParsedSubObject(__ctrl46)
        ' Closes the delete button's td and then the table row. This is the last child, so nothing
        ' renders after the row for this item.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        </td>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                    </tr>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                "))
    End Sub

    '''<summary>
    '''__BuildControl__control198 control.
    '''</summary>
    Private Function __BuildControl__control198() As System.Web.UI.HtmlControls.HtmlInputHidden
        ' The footer hidden fields below are built standalone. Their values travel with the form
        ' post because HtmlInputHidden reads its posted value back on postback.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidFootItemSlno"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control199 control.
    '''</summary>
    Private Function __BuildControl__control199() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidFooterDbSerialNo"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control200 control.
    '''</summary>
    Private Function __BuildControl__control200() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidFooterItemCancel"
        ' Starts as "N", so a footer row that no script changes posts "N" for this field.
        ctrl.Value = "N"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control201 control.
    '''</summary>
    Private Function __BuildControl__control201() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hidFooterItemOrder"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control202 control.
    '''</summary>
    Private Function __BuildControl__control202() As System.Web.UI.HtmlControls.HtmlInputText
        ' Builds the footer time text box. Tab order runs time (tabindex 1) first, then the item
        ' and value boxes that follow.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "text")
        ctrl.ID = "txt_FooterTime"
        ctrl.Attributes.Add("class", "Mandatory jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 85%; padding-right: 1px;")
        ' Browsers visit equal positive tabindex values in document order. So the fields with
        ' tabindex 2 (NGT item, oral item) go first in source order, then 3, 4, 5, and then the
        ' several fields that share 6.
        ctrl.Attributes.Add("tabindex", "1")
        ' The placeholder is only a visual hint shown while the box is empty; it does not validate
        ' or reformat what the user types.
        ctrl.Attributes.Add("placeholder", "dd/MM/yyyy HH:MM AM/PM")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control203 control.
    '''</summary>
    Private Function __BuildControl__control203() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txtIntakeNGTItem"
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 70%; padding-right: 1px;text-align:right;")
        ctrl.Attributes.Add("tabindex", "2")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control204 control.
    '''</summary>
    Private Function __BuildControl__control204() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInOralItem"
        ctrl.Attributes.Add("type", "text")
        ' Item boxes accept at most 4 characters, enforced by the browser through the rendered
        ' maxlength attribute.
        ctrl.MaxLength = 4
        ctrl.Attributes.Add("class", "clsDictList jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 70%; padding-right: 1px;")
        ' Shares tabindex 2 with txtIntakeNGTItem; whichever appears first in the markup receives
        ' focus first.
        ctrl.Attributes.Add("tabindex", "2")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control205 control.
    '''</summary>
    Private Function __BuildControl__control205() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ' Hidden companion to txt_FooterInOralItem. The pair keeps the shown text and a separate
        ' value side by side in the post.
        ctrl.ID = "hdn_FooterInOralItemCode"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control206 control.
    '''</summary>
    Private Function __BuildControl__control206() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInOralVal"
        ctrl.Attributes.Add("type", "text")
        ' Value boxes allow 6 characters, so "1250.5" fits but "12500.5" is cut off by the
        ' browser.
        ctrl.MaxLength = 6
        ' Defaults to "0" on first render. On postback the submitted text replaces it, because
        ' HtmlInputText loads its posted value.
        ctrl.Value = "0"
        ctrl.Attributes.Add("style", "text-align: right; width: 85%; padding-right: 1px;")
        ' The inline handler returns numDotOnly's result, and a false return from onkeypress
        ' cancels that keystroke in the browser.
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event);")
        ' Adds the CalcTotal class to the oral value box. It is one of three footer value boxes
        ' that carry this class, alongside the parenteral and other value boxes.
        ctrl.Attributes.Add("class", "CalcTotal jumpFocusToNext")
        ctrl.Attributes.Add("tabindex", "3")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control207 control.
    '''</summary>
    Private Function __BuildControl__control207() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInParentialItem"
        ctrl.MaxLength = 4
        ctrl.Attributes.Add("type", "text")
        ctrl.Attributes.Add("class", "clsDictList jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 70%; padding-right: 1px;")
        ctrl.Attributes.Add("tabindex", "4")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control208 control.
    '''</summary>
    Private Function __BuildControl__control208() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hdn_FooterInParentialItemCode"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control209 control.
    '''</summary>
    Private Function __BuildControl__control209() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInParentialVal"
        ctrl.Attributes.Add("type", "text")
        ' Same "0" default and 6-character limit as the oral value box, so an untouched field
        ' posts "0" instead of an empty string.
        ctrl.Value = "0"
        ctrl.MaxLength = 6
        ctrl.Attributes.Add("style", "text-align: right; width: 85%; padding-right: 1px;")
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event);")
        ctrl.Attributes.Add("class", "CalcTotal jumpFocusToNext")
        ctrl.Attributes.Add("tabindex", "5")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control210 control.
    '''</summary>
    Private Function __BuildControl__control210() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInOtherItem"
        ctrl.Attributes.Add("type", "text")
        ctrl.MaxLength = 4
        ctrl.Attributes.Add("class", "clsDictList jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 70%; padding-right: 1px;")
        ctrl.Attributes.Add("tabindex", "6")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control211 control.
    '''</summary>
    Private Function __BuildControl__control211() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.TemplateControl = Me
        ctrl.Attributes.Add("type", "hidden")
        ctrl.ID = "hdn_FooterInOtherItemCode"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control212 control.
    '''</summary>
    Private Function __BuildControl__control212() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.TemplateControl = Me
        ctrl.ID = "txt_FooterInOtherVal"
        ctrl.Attributes.Add("type", "text")
        ctrl.MaxLength = 6
        ' The "other" value box shares tabindex 6 with the item boxes around it, so among those
        ' the tab order follows the order in the document.
        ctrl.Value = "0"
        ctrl.Attributes.Add("style", "text-align: right; width: 85%; padding-right: 1px;")
        ctrl.Attributes.Add("onkeypress", "return numDotOnly(event);")
        ctrl.Attributes.Add("class", "CalcTotal jumpFocusToNext")
        ctrl.Attributes.Add("tabindex", "6")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control214 control.
    '''</summary>
    Private Function __BuildControl__control214() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputText

        ' Unlike the other footer builders, this one and control215 set no TemplateControl. Both
        ' become children of the thFooterBladderItem cell built in __BuildControl__control213.
        ctrl.ID = "txt_FooterInBladderItem"
        ctrl.Attributes.Add("type", "text")
        ctrl.MaxLength = 4
        ctrl.Attributes.Add("class", "clsDictList jumpFocusToNext")
        ctrl.Attributes.Add("style", "width: 70%; padding-right: 1px;")
        ctrl.Attributes.Add("tabindex", "6")

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control215 control.
    '''</summary>
    Private Function __BuildControl__control215() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes.Add("type", "hidden")
        ' Hidden value paired with the bladder item box. Both render only as part of the th that
        ' contains them.
        ctrl.ID = "hdn_FooterInBladder"

        Return ctrl
    End Function

    '''<summary>
    '''__BuildControl__control213 control.
    '''</summary>
    Private Function __BuildControl__control213() As System.Web.UI.HtmlControls.HtmlTableCell
        ' Passing "th" makes this HtmlTableCell render as a header cell. The contents (the bladder
        ' item box and its hidden field) are added as children, so they render inside it.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlTableCell("th")

        ctrl.TemplateControl = Me
        ' With an ID, page code can address the whole cell and, for example, set Visible to hide
        ' both inputs together. The containing naming container prefixes the rendered id.
        ctrl.ID = "thFooterBladderItem"

        Dim __parser As System.Web.UI.IParserAccessor = ctrl

        ' Children are appended in order: an indentation literal, the text box, another literal,
        ' the hidden field, and a closing literal. That gives the rendered sequence inside the th.
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control214
        __parser.AddParsedSubObject(__ctrl)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                            "))

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control215
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                        "))

        ' Returns the cell with its children already attached, so the caller only has to add the
        ' cell itself to its own parent.
        Return ctrl
    End Function

End Class
End Namespace

' Builds part of the server control tree for an intake and output entry page: the RptHead
' repeater, its footer row, and a set of header cells and read-only total fields. Each builder
' function creates one control, points its TemplateControl at this page, sets its ID and
' attributes, and returns it. Container builders call their child builders in order and add each
' result with AddParsedSubObject between LiteralControl chunks of raw markup, so the order of
' calls is the order of the rendered HTML. Most totals come as a disabled text box paired with a
' hidden input that starts at "0"; a disabled input is not submitted with a form, so only the
' hidden partner's value can reach the server on postback.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class ns_intakeoutputentry_aspx
        Inherits Global.NS_IntakeOutputEntry

        ''' <summary>
        ''' Fills the footer template of RptHead, which runs this method with the footer's container
        ''' as __ctrl. It writes one table row as a sequence of literal markup and child controls,
        ''' then closes both the row and the table. The &lt;/table&gt; here means the footer, not
        ''' the page, ends the table, so every header and item row the repeater renders sits inside
        ''' a table that this literal closes.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control66(ByVal __ctrl As Control)
            ' The local names are numbered by type, not by position in the row: input2 is added
            ' second while input9 comes much later, so follow the builder calls rather than the
            ' names when matching a variable to a column.
            Dim input1 As HtmlInputText
            Dim hidden3 As HtmlInputHidden
            Dim input8 As HtmlInputText
            Dim cell1, cell2 As HtmlTableCell
            Dim input9, input10, input11, input12, input13, input2, input14, input15, input16, input17 As HtmlInputText
            Dim hidden4 As HtmlInputHidden
            Dim input18 As HtmlInputText
            Dim cell3, cell4 As HtmlTableCell
            Dim input19, input20, input21, input3 As HtmlInputText
            Dim imageButton1, imageButton2 As ImageButton
            Dim hidden1 As HtmlInputHidden
            Dim input4, input5 As HtmlInputText
            Dim hidden2 As HtmlInputHidden
            Dim input6, input7 As HtmlInputText
            ' AddParsedSubObject appends to the container's child list in call order, which is why
            ' literals and controls alternate exactly as they should appear in the output.
            Dim parser As IParserAccessor = __ctrl
            ' The row opens with an empty <th>, so every cell after it sits one column to the
            ' right; removing it shifts the whole footer out of line with the columns above it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <tr>" & vbCrLf & "                                        <th></th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input1 = __BuildControl__control67()
            parser.AddParsedSubObject(input1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input2 = __BuildControl__control68()
            parser.AddParsedSubObject(input2)
            parser.AddParsedSubObject(New LiteralControl("                                           " & vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input3 = __BuildControl__control69()
            parser.AddParsedSubObject(input3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ' hidden1 is added inside the same <th> as input3, so the visible field and its hidden
            ' partner share one column; the same text-then-hidden pairing repeats for input5 with
            ' hidden2, input7 with hidden3 and input17 with hidden4.
            hidden1 = __BuildControl__control70()
            parser.AddParsedSubObject(hidden1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input4 = __BuildControl__control71()
            parser.AddParsedSubObject(input4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input5 = __BuildControl__control72()
            parser.AddParsedSubObject(input5)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hidden2 = __BuildControl__control73()
            parser.AddParsedSubObject(hidden2)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input6 = __BuildControl__control74()
            parser.AddParsedSubObject(input6)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input7 = __BuildControl__control75()
            parser.AddParsedSubObject(input7)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            hidden3 = __BuildControl__control76()
            parser.AddParsedSubObject(hidden3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input8 = __BuildControl__control77()
            parser.AddParsedSubObject(input8)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        "))
            ' cell1 and cell2 are whole HtmlTableCell controls, so no <th> literal wraps them;
            ' they render their own opening and closing tags, and adding a wrapping literal here
            ' would nest one header cell inside another.
            cell1 = __BuildControl__control78()
            parser.AddParsedSubObject(cell1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            cell2 = __BuildControl__control81()
            parser.AddParsedSubObject(cell2)
            ' This cell spans two columns, so input9 takes the width of two cells in the layout
            ' below it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                        <th colspan=""2"">" & vbCrLf & "                                            "))
            input9 = __BuildControl__control83()
            parser.AddParsedSubObject(input9)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        </th>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input10 = __BuildControl__control84()
            parser.AddParsedSubObject(input10)
            ' The cell holding input11 is styled display: none, so input11 stays in the form but
            ' the cell takes no column in the visible layout and the cells after it do not move
            ' right.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th style=""display: none;"">" & vbCrLf & "                                            "))
            input11 = __BuildControl__control85()
            parser.AddParsedSubObject(input11)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input12 = __BuildControl__control86()
            parser.AddParsedSubObject(input12)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input13 = __BuildControl__control87()
            parser.AddParsedSubObject(input13)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input14 = __BuildControl__control88()
            parser.AddParsedSubObject(input14)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input15 = __BuildControl__control89()
            parser.AddParsedSubObject(input15)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input16 = __BuildControl__control90()
            parser.AddParsedSubObject(input16)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input17 = __BuildControl__control91()
            parser.AddParsedSubObject(input17)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            ' hidden4 sits right after input17 inside the same cell, which follows the
            ' text-then-hidden pairing used earlier in the row.
            hidden4 = __BuildControl__control92()
            parser.AddParsedSubObject(hidden4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input18 = __BuildControl__control93()
            parser.AddParsedSubObject(input18)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                          "))
            ' cell3 and cell4, like cell1 and cell2, are complete table cells that render their
            ' own tags, so they are inserted between bare whitespace literals.
            cell3 = __BuildControl__control94()
            parser.AddParsedSubObject(cell3)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            cell4 = __BuildControl__control97()
            parser.AddParsedSubObject(cell4)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input19 = __BuildControl__control99()
            parser.AddParsedSubObject(input19)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            input20 = __BuildControl__control100()
            parser.AddParsedSubObject(input20)
            ' This cell spans three columns, which input21 alone fills.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th colspan=""3"">" & vbCrLf & "                                            "))
            input21 = __BuildControl__control101()
            parser.AddParsedSubObject(input21)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            ' The two ImageButtons each get their own header cell at the end of the row; as
            ' WebControls they render an image input that posts the form when clicked.
            imageButton1 = __BuildControl__control102()
            parser.AddParsedSubObject(imageButton1)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                        <th>" & vbCrLf & "                                            "))
            imageButton2 = __BuildControl__control103()
            parser.AddParsedSubObject(imageButton2)
            ' This final literal closes the row and then the table; any markup meant to sit inside
            ' the table has to be added before it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </th>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
        End Sub

        ''' <summary>
        ''' Creates the RptHead repeater and assigns it to the page's RptHead field before setting
        ''' its templates, so page code reaches this same instance. Each template wraps a builder
        ''' method in a CompiledTemplateBuilder: the repeater runs the header builder once, the item
        ''' builder once for each data row and the footer builder (__BuildControl__control66) once
        ''' when it binds. Each repeater item is its own naming container, so IDs reused inside a
        ''' template get a distinct client ID per item.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlRptHead() As Repeater
            Dim rptHeadControl As New Repeater()
            RptHead = rptHeadControl
            rptHeadControl.TemplateControl = Me
            rptHeadControl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
            rptHeadControl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control52))
            rptHeadControl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control66))
            rptHeadControl.ID = "RptHead"
            Return rptHeadControl
        End Function

        ''' <summary>
        ''' Builds the centred "INTAKE" header cell, 25% wide, with the ID thCapIntake; the literal
        ''' inside is the cell's only content, so changing the caption means changing that string.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control105() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 25%;")
            cell.ID = "thCapIntake"
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl("INTAKE" & vbCrLf & "                                            "))
            Return cell
        End Function

        ''' <summary>
        ''' Mirrors the INTAKE cell for "OUTPUT" with the same 25% width, so the two captions
        ''' together take half the table width before the other columns are counted.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control106() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 25%;")
            cell.ID = "thCapOutput"
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl("OUTPUT" & vbCrLf & "                                            "))
            Return cell
        End Function

        ''' <summary>
        ''' Builds a two-column header cell with the ID thBladderIn and the caption "Bladder
        ''' Irrgn(ml)"; its width is 8% of the table.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control107() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            cell.ColSpan = 2
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 8%;")
            cell.ID = "thBladderIn"
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl("Bladder Irrgn(ml)" & vbCrLf & "                                            "))
            Return cell
        End Function

        ''' <summary>
        ''' Same caption and two-column span as thBladderIn, but the ID is thBladderOut and the
        ''' width is 10%, so the in and out cells are not the same size.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control108() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            cell.ColSpan = 2
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 10%;")
            cell.ID = "thBladderOut"
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl("Bladder Irrgn(ml)" & vbCrLf & "                                            "))
            Return cell
        End Function

        ''' <summary>
        ''' A disabled, right-aligned text box with the ID hddr_txtIOBalance; its title attribute
        ''' makes the browser show "Total Intake" as a tooltip when the pointer rests on it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control109() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtIOBalance"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            CType(textInput, IAttributeAccessor).SetAttribute("title", "Total Intake")
            Return textInput
        End Function

        ''' <summary>
        ''' The text box with the ID hddr_txtDate is not disabled, unlike every other text box built
        ''' by the functions below, so it is the only one among them that the user can type in and
        ''' whose value the browser submits.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control110() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.ID = "hddr_txtDate"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 95%; padding-right: 1px; border-style: none;")
            Return textInput
        End Function

        ''' <summary>
        ''' A disabled, right-aligned text box at 80% width; its ID txtIntakeNGT has no hddr_
        ''' prefix, so code that finds it by ID has to use this exact name.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control111() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.ID = "txtIntakeNGT"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 80%; padding-right: 1px; border-style: none; text-align: right;")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalInOral; the matching submitted value lives in
        ''' hddr_hdnTotalInOral, built next.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control112() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.ID = "hddr_txtTotalInOral"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalInOral; it starts at "0", so the submitted value is a
        ''' number even when nothing has set it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control113() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalInOral"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalInParentral, sized at 40% like the other paired
        ''' totals.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control114() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.ID = "hddr_txtTotalInParentral"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalInParentral, which also starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control115() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalInParentral"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalInOther; the ID is set before the attributes here,
        ''' which makes no difference to the output.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control116() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalInOther"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalInOther, which also starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control117() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalInOther"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Unlike its neighbours this text box does not set TemplateControl; once
        ''' __BuildControl__control118 adds it to its cell, the TemplateControl getter falls back to
        ''' the parent's, which is this page.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control119() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.ID = "hddr_txtBladderIrrgIn"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtBladderIrrgIn, starting at "0"; it too leaves
        ''' TemplateControl unset and takes it from the cell it is added to.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control120() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnBladderIrrgn"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Builds the two-column cell thrtBladderInItem and fills it by calling
        ''' __BuildControl__control119 and then __BuildControl__control120, so those two controls
        ''' exist only inside this cell and render in that order: display box first, hidden value
        ''' second.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control118() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            cell.ColSpan = 2
            cell.ID = "thrtBladderInItem"
            Dim textInput As HtmlInputText
            Dim hiddenInput As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            textInput = __BuildControl__control119()
            parser.AddParsedSubObject(textInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hiddenInput = __BuildControl__control120()
            parser.AddParsedSubObject(hiddenInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return cell
        End Function

        ''' <summary>
        ''' hddr_txtInTakeTotal is both disabled and styled display:none, so it is neither shown nor
        ''' submitted; only its hidden partner hddr_hdnInTakeTotal carries a value back.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control121() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtInTakeTotal"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;display:none;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtInTakeTotal, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control122() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnInTakeTotal"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalNGT at 85% width, wider than the 40% used by most
        ''' paired totals.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control123() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalNGT"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalNGT, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control124() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalNGT"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalOutOther, also at 85% width.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control125() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalOutOther"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalOutOther, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control126() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalOutOther"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalOutDrainage at 40% width.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control127() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalOutDrainage"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalOutDrainage, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control128() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalOutDrainage"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalOutUrine at 85% width.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control129() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalOutUrine"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalOutUrine, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control130() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalOutUrine"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Disabled display box for hddr_txtTotalOutItemOther at 40% width.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control131() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.TemplateControl = Me
            textInput.ID = "hddr_txtTotalOutItemOther"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtTotalOutItemOther, which starts at "0".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control132() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            hiddenInput.TemplateControl = Me
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnTotalOutItemOther"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' The output-side twin of hddr_txtBladderIrrgIn; it also leaves TemplateControl unset and
        ''' takes the page from the cell it is placed in.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control134() As HtmlInputText
            Dim textInput As New HtmlInputText()
            textInput.ID = "hddr_txtBladderIrrgOut"
            CType(textInput, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;")
            CType(textInput, IAttributeAccessor).SetAttribute("type", "text")
            textInput.Disabled = True
            Return textInput
        End Function

        ''' <summary>
        ''' The hidden partner of hddr_txtBladderIrrgOut, starting at "0" and, like its text box,
        ''' without its own TemplateControl.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control135() As HtmlInputHidden
            Dim hiddenInput As New HtmlInputHidden()
            CType(hiddenInput, IAttributeAccessor).SetAttribute("type", "hidden")
            hiddenInput.ID = "hddr_hdnBladderIrrgOut"
            hiddenInput.Value = "0"
            Return hiddenInput
        End Function

        ''' <summary>
        ''' Builds the two-column cell thrtBladderOutItem the same way as thrtBladderInItem: it
        ''' calls __BuildControl__control134 and then __BuildControl__control135, so the display box
        ''' renders before its hidden value and neither control is created anywhere else.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control133() As HtmlTableCell
            Dim cell As New HtmlTableCell("th")
            cell.TemplateControl = Me
            cell.ColSpan = 2
            cell.ID = "thrtBladderOutItem"
            Dim textInput As HtmlInputText
            Dim hiddenInput As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            textInput = __BuildControl__control134()
            parser.AddParsedSubObject(textInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
            hiddenInput = __BuildControl__control135()
            parser.AddParsedSubObject(hiddenInput)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Return cell
        End Function
    End Class
End Namespace

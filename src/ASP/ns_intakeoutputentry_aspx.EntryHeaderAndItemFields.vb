Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    ''' <summary>
    ''' Builds the header row of the intake/output table and the hidden per-row fields of the entry
    ''' rows. The header row is filled in one pass by __BuildControl__control104, which appends, in
    ''' document order, blocks of static markup and the cells and inputs returned by the small
    ''' builder functions. The row fields each register a DataBinding handler. When binding runs,
    ''' that handler reads one column of the current RepeaterItem's DataItem, converts it to a
    ''' string with the current culture, and stores it in the control, so the values exist only
    ''' after DataBind has been called on the repeater. Each total in the header is a pair: a
    ''' disabled text box for display and a hidden input that starts at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control136() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtOutTakeTotal"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%; padding-right: 1px; border-style: none; text-align: right;display:none;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden companion of the out-take total box and seeds it with "0". Browsers do not
    ''' submit disabled inputs with a form, so this field, not the display box, is the one whose
    ''' value comes back on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control137() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnOutTakeTotal"
        ' A numeric "0" rather than an empty value means any code that parses this field on the
        ' first request reads a number.
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only box for the overall in/out balance. Unlike the out-take total box, it
    ''' is left visible, and it is wider (75%) because it sits in a four-column header cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control138() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtTotalInOutBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.Disabled = True
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the hidden partner of the balance box. It follows the same pattern as the other
    ''' hidden totals: its type is set explicitly, it has a fixed ID and it starts at "0".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control139() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hddr_hdnTotalInOutBalance"
        ctrl.Value = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds a server-side th cell that heads the item column of the intake half of the bladder
    ''' section. Passing "th" to HtmlTableCell makes it render as a header cell instead of a td.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control140() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center")
        ctrl.ID = "hdrBladderirrItemIn"
        Dim parser As IParserAccessor = ctrl
        ' The label is added as a parsed child, not as inner text, so it keeps the line break and
        ' indentation of the surrounding markup when rendered.
        parser.AddParsedSubObject(New LiteralControl("Item" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "ml" heading for the intake side, fixed at 3% width so the quantity column stays
    ''' narrow next to the item heading.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control141() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 3%;")
        ctrl.ID = "hdrBladdermlIn"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("ml" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the item heading for the output side of the bladder section, fixed at 6% width,
    ''' unlike the intake item heading, which has no width set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control142() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 6%")
        ctrl.ID = "hdrBladderItemOut"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Item" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the "ml" heading for the output side. It is slightly wider (4%) than the intake one,
    ''' and its label text and whitespace child match the other headings.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control143() As HtmlTableCell
        Dim ctrl As New HtmlTableCell("th")
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 4%;")
        ctrl.ID = "hdrBladdermlOut"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("ml" & vbCrLf & "                                            "))
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the read-only box that shows total output. Its title attribute gives a tooltip
    ''' because the box has no label of its own.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control144() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtOutTotal"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Disabled makes the box display-only, so the user cannot type over a computed figure, but
        ' it also keeps its value out of the posted form.
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Total Output")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds the infusion/transfusion total box, which starts hidden on the server side.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control145() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ctrl.TemplateControl = Me
        ctrl.ID = "hddr_txtInsfTransBalance"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; padding-right: 1px; border-style: none; text-align: right;")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ' Visible = False stops the server from rendering the input at all, unlike the
        ' display:none style on the out-take total box, which is sent to the browser but kept off
        ' screen. Anything that needs this box must set Visible to True before rendering.
        ctrl.Visible = False
        ctrl.Disabled = True
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Infusion/Transfusion Total")
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the given container with the complete header row. Children are appended strictly in
    ''' the order they must appear in the HTML, because the literal fragments open and close th
    ''' elements around the server controls. Moving or dropping one call would leave tags unbalanced
    ''' or put an input in the wrong column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control104(ByVal container As Control)
        ' The container is used through IParserAccessor, so each child is added the same way the
        ' page parser adds parsed content.
        Dim parser As IParserAccessor = container
        ' Emits a span of the page's static markup, taken from its string resource by offset and
        ' length. The spans are contiguous: 7500 + 567 = 8067, which is where the next span
        ' starts, and 8067 + 1181 = 9248 starts the one after. An offset or length cannot change
        ' without shifting every later span.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7500, 567, True))
        Dim cell105 As HtmlTableCell = __BuildControl__control105()
        parser.AddParsedSubObject(cell105)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim cell106 As HtmlTableCell = __BuildControl__control106()
        parser.AddParsedSubObject(cell106)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8067, 1181, True))
        Dim cell107 As HtmlTableCell = __BuildControl__control107()
        parser.AddParsedSubObject(cell107)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9248, 976, True))
        Dim cell108 As HtmlTableCell = __BuildControl__control108()
        parser.AddParsedSubObject(cell108)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10224, 312, True))
        Dim text109 As HtmlInputText = __BuildControl__control109()
        parser.AddParsedSubObject(text109)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10536, 271, True))
        Dim text110 As HtmlInputText = __BuildControl__control110()
        parser.AddParsedSubObject(text110)
        ' From here each total is wrapped in hand-written th tags: a display text box, then its
        ' hidden partner, then the closing tag. The colspan values set how many header columns
        ' each total spans.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th>" & vbCrLf & "                                                "))
        Dim text111 As HtmlInputText = __BuildControl__control111()
        parser.AddParsedSubObject(text111)
        parser.AddParsedSubObject(New LiteralControl("                                                " & vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        Dim text112 As HtmlInputText = __BuildControl__control112()
        parser.AddParsedSubObject(text112)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden113 As HtmlInputHidden = __BuildControl__control113()
        parser.AddParsedSubObject(hidden113)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        Dim text114 As HtmlInputText = __BuildControl__control114()
        parser.AddParsedSubObject(text114)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden115 As HtmlInputHidden = __BuildControl__control115()
        parser.AddParsedSubObject(hidden115)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"" >" & vbCrLf & "                                                "))
        Dim text116 As HtmlInputText = __BuildControl__control116()
        parser.AddParsedSubObject(text116)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden117 As HtmlInputHidden = __BuildControl__control117()
        parser.AddParsedSubObject(hidden117)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            "))
        Dim cell118 As HtmlTableCell = __BuildControl__control118()
        parser.AddParsedSubObject(cell118)
        ' The "Total" label is written after the input pair inside the same th, so the caption
        ' appears next to the figure rather than in its own cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                            <th colspan=""2"" style=""text-align: center; width: 10%;"">" & vbCrLf & "                                                "))
        Dim text121 As HtmlInputText = __BuildControl__control121()
        parser.AddParsedSubObject(text121)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden122 As HtmlInputHidden = __BuildControl__control122()
        parser.AddParsedSubObject(hidden122)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Total" & vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & vbCrLf & "                                            <th colspan=""1"">" & vbCrLf & "                                                "))
        Dim text123 As HtmlInputText = __BuildControl__control123()
        parser.AddParsedSubObject(text123)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden124 As HtmlInputHidden = __BuildControl__control124()
        parser.AddParsedSubObject(hidden124)
        ' This th is styled display:none, so the pair inside it (controls 125 and 126) is rendered
        ' and posted but not shown.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th style=""display: none;"">" & vbCrLf & "                                                "))
        Dim text125 As HtmlInputText = __BuildControl__control125()
        parser.AddParsedSubObject(text125)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden126 As HtmlInputHidden = __BuildControl__control126()
        parser.AddParsedSubObject(hidden126)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""4"">" & vbCrLf & "                                                "))
        Dim text127 As HtmlInputText = __BuildControl__control127()
        parser.AddParsedSubObject(text127)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden128 As HtmlInputHidden = __BuildControl__control128()
        parser.AddParsedSubObject(hidden128)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th>" & vbCrLf & "                                                "))
        Dim text129 As HtmlInputText = __BuildControl__control129()
        parser.AddParsedSubObject(text129)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden130 As HtmlInputHidden = __BuildControl__control130()
        parser.AddParsedSubObject(hidden130)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            <th colspan=""2"">" & vbCrLf & "                                                "))
        Dim text131 As HtmlInputText = __BuildControl__control131()
        parser.AddParsedSubObject(text131)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden132 As HtmlInputHidden = __BuildControl__control132()
        parser.AddParsedSubObject(hidden132)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & "                                            "))
        Dim cell133 As HtmlTableCell = __BuildControl__control133()
        parser.AddParsedSubObject(cell133)
        ' The out-take total pair goes in a 5%-wide header cell. Its text box is itself hidden by
        ' CSS, so only the "Total" caption is visible there.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            <th style=""text-align: center; width: 5%;"">" & vbCrLf & "                                                "))
        Dim text136 As HtmlInputText = __BuildControl__control136()
        parser.AddParsedSubObject(text136)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden137 As HtmlInputHidden = __BuildControl__control137()
        parser.AddParsedSubObject(hidden137)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                Total" & vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & vbCrLf & "                                            <th colspan=""4"">" & vbCrLf & "                                                "))
        Dim text138 As HtmlInputText = __BuildControl__control138()
        parser.AddParsedSubObject(text138)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim hidden139 As HtmlInputHidden = __BuildControl__control139()
        parser.AddParsedSubObject(hidden139)
        ' Resumes the contiguous static spans: 10536 + 271 = 10807 starts this one, and 10807 +
        ' 1539 = 12346 starts the span after the intake headings.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10807, 1539, True))
        Dim cell140 As HtmlTableCell = __BuildControl__control140()
        parser.AddParsedSubObject(cell140)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim cell141 As HtmlTableCell = __BuildControl__control141()
        parser.AddParsedSubObject(cell141)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12346, 1451, True))
        Dim cell142 As HtmlTableCell = __BuildControl__control142()
        parser.AddParsedSubObject(cell142)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        Dim cell143 As HtmlTableCell = __BuildControl__control143()
        parser.AddParsedSubObject(cell143)
        ' The last static span starts at 12346 + 1451 = 13797. After it come the output total box
        ' and the infusion total box, which share one cell.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13797, 581, True))
        Dim text144 As HtmlInputText = __BuildControl__control144()
        parser.AddParsedSubObject(text144)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Dim text145 As HtmlInputText = __BuildControl__control145()
        parser.AddParsedSubObject(text145)
        ' Closes the last th and the tr. The row is well formed only if every th opened by the
        ' fragments above has been closed by this point.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </th>" & vbCrLf & vbCrLf & vbCrLf & "                                            " & vbCrLf & "                                        </tr>" & vbCrLf & "                                "))
    End Sub

    ''' <summary>
    ''' Builds the literal that opens each entry row. DataBoundLiteralControl(2, 1) holds two static
    ''' strings around one bound slot, rendered as static 0, bound 0, static 1, which produces
    ''' &lt;tr title='…'&gt;&lt;td&gt;.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control147() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <tr title='")
        ctrl.SetStaticString(1, "'>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
        ' The title text depends on the row's data, so it is filled in by the DataBinding handler
        ' and not set here.
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control147
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets the row's tooltip from the InfusionCheck column of the current RepeaterItem's data
    ''' item.
    ''' </summary>
    Public Sub __DataBind__control147(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        ' For example, InfusionCheck = 0 gives "Intake Output Entry" and any other value gives
        ' "Infusion/Transfusion Entry". The column is read by late-bound name lookup, so a renamed
        ' column fails at bind time, not at compile time. IIf evaluates both branches, which is
        ' harmless here because both are constants.
        target.SetDataBoundString(0, Convert.ToString(IIf(container.DataItem("InfusionCheck") = 0, "Intake Output Entry", "Infusion/Transfusion Entry"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the hidden field that carries the row's item serial number. Its ID is fixed, so each
    ''' repeater row gets its own copy, kept apart by the row's naming container.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control148() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItemId"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control148
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemSlno into hdnItemId. Convert.ToString turns Nothing or DBNull into an empty
    ''' string, so a missing serial posts back as "" rather than raising an error.
    ''' </summary>
    Public Sub __DataBinding__control148(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ItemSlno"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the row's database serial number. It stays empty until the
    ''' repeater item is data-bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control149() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDBSerialNo"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control149
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies the DbSerialNo column, formatted with the current culture. Client or postback code
    ''' can tell rows that already have a stored number from rows where this value is empty.
    ''' </summary>
    Public Sub __DataBinding__control149(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DbSerialNo"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field that carries the row's cancel marker.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control150() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItemCancel"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control150
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemCancel as text. Whatever value the column holds, a flag or a code, reaches the
    ''' page only as its string form.
    ''' </summary>
    Public Sub __DataBinding__control150(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ItemCancel"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the row's position in the item ordering.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control151() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnItemOrder"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control151
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemOrder. A numeric order is stored as its culture-formatted string, so any code
    ''' comparing orders must parse it back instead of comparing the strings.
    ''' </summary>
    Public Sub __DataBinding__control151(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ItemOrder"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the row's entry time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control152() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_InOutTime"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control152
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies InOutTime through Convert.ToString with CurrentCulture. A date/time value therefore
    ''' takes the server culture's date format, and any code reading this field must parse it with
    ''' that same format.
    ''' </summary>
    Public Sub __DataBinding__control152(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("InOutTime"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the oral intake item of the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control153() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_OralInItem"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control153
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies OralInItem for the current row, with an empty string when the column is null.
    ''' </summary>
    Public Sub __DataBinding__control153(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OralInItem"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the oral intake item's code, which is kept separate from the
    ''' item text bound just before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control154() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_OralInItemCode"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control154
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies OralInItemCode. Because the code and the text are bound from different columns, a row
    ''' can carry a code with no text, or the reverse.
    ''' </summary>
    Public Sub __DataBinding__control154(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OralInItemCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the quantity of the oral intake item.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control155() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_OralInItemVal"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control155
        Return ctrl
    End Function

    ''' <summary>
    ''' Copies OralInItemVal, converted to a string with the current culture. A decimal quantity
    ''' such as 12.5 may therefore appear with a comma as its separator under some cultures.
    ''' </summary>
    Public Sub __DataBinding__control155(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OralInItemVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden field for the row's parent intake item. Like the other row fields, it
    ''' registers its value lookup on DataBinding, so it stays empty until the repeater item is
    ''' bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control156() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdn_ParentInItem"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control156
        Return ctrl
    End Function
End Class
End Namespace

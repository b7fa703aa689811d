' Builds part of the intake/output entry page's control tree: the footer row of the entry
' repeater, the history repeater with its header, per-row cells and edit button, and the page's
' hidden date fields and action buttons. Each builder function creates one control, stores it in
' the page field of the same name, sets TemplateControl to the page and returns it for the caller
' to attach. Template methods work differently: they receive a container and append literal HTML
' and child controls to it in render order through IParserAccessor. The repeater templates are
' wired as CompiledTemplateBuilder delegates, so they run once for each header, item or footer the
' repeater instantiates. Data-bound parts read columns from the current RepeaterItem's DataItem in
' their DataBinding handlers.
#Region "Imports"
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Script.Serialization
Imports System.Text
Imports System.Web.UI.HtmlControls
Imports DatamateFx40.Mediware.CAS.Core
Imports DatamateFx40.Mediware.CAS.Core.Utility
Imports DatamateFx40.Mediware.CAS.Domain
Imports System.Web.Services
Imports System.Math
Imports clsCommon

#End Region

Namespace ASP

    Partial Public Class ns_intakeoutputentry_aspx
        Inherits Global.NS_IntakeOutputEntry

#Region "Built Control-- To Convert ASP tags to partial class"

        ''' <summary>
        ''' Footer template of rptr_InOutEntry, instantiated once per footer. It emits a single row
        ''' of header cells holding input controls. The literal strings open and close each th
        ''' around the controls, so a control cannot be moved or removed without adjusting the
        ''' literals on both sides, or the markup breaks. The last literal closes both the row and
        ''' the table, so this footer ends the table markup the repeater renders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control197(ByVal __ctrl As System.Web.UI.Control)

            ' The container is used only through IParserAccessor, so each AddParsedSubObject call
            ' appends the next child after everything added so far. Render order is therefore the
            ' order of the calls below.
            Dim __parser As System.Web.UI.IParserAccessor

            __parser = __ctrl

            ' Opens the row and its first header cell; the cell stays open until the literal after
            ' the fourth hidden input closes it.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                    <tr>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            ' The first cell holds four hidden inputs (198 to 201) separated only by whitespace
            ' literals, so they render nothing visible but still post their values with the form.
            Dim __ctrl198 As HtmlInputHidden
            __ctrl198 = __BuildControl__control198()
            __parser.AddParsedSubObject(__ctrl198)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl199 As HtmlInputHidden
            __ctrl199 = __BuildControl__control199()
            __parser.AddParsedSubObject(__ctrl199)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl200 As HtmlInputHidden
            __ctrl200 = __BuildControl__control200()
            __parser.AddParsedSubObject(__ctrl200)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl201 As HtmlInputHidden
            __ctrl201 = __BuildControl__control201()
            __parser.AddParsedSubObject(__ctrl201)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            ' From here most cells hold a single text input, and each following literal closes one
            ' th and opens the next.
            Dim __ctrl202 As HtmlInputText
            __ctrl202 = __BuildControl__control202()
            __parser.AddParsedSubObject(__ctrl202)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl203 As HtmlInputText
            __ctrl203 = __BuildControl__control203()
            __parser.AddParsedSubObject(__ctrl203)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                                           " + vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            ' A text input followed by a hidden input in the same cell. The same pairing appears
            ' for 207/208, 210/211 and 226/227, so each visible field in those cells has a hidden
            ' companion rendered beside it.
            Dim __ctrl204 As HtmlInputText
            __ctrl204 = __BuildControl__control204()
            __parser.AddParsedSubObject(__ctrl204)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl205 As HtmlInputHidden
            __ctrl205 = __BuildControl__control205()
            __parser.AddParsedSubObject(__ctrl205)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl206 As HtmlInputText
            __ctrl206 = __BuildControl__control206()
            __parser.AddParsedSubObject(__ctrl206)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl207 As HtmlInputText
            __ctrl207 = __BuildControl__control207()
            __parser.AddParsedSubObject(__ctrl207)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl208 As HtmlInputHidden
            __ctrl208 = __BuildControl__control208()
            __parser.AddParsedSubObject(__ctrl208)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl209 As HtmlInputText
            __ctrl209 = __BuildControl__control209()
            __parser.AddParsedSubObject(__ctrl209)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl210 As HtmlInputText
            __ctrl210 = __BuildControl__control210()
            __parser.AddParsedSubObject(__ctrl210)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl211 As HtmlInputHidden
            __ctrl211 = __BuildControl__control211()
            __parser.AddParsedSubObject(__ctrl211)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl212 As HtmlInputText
            __ctrl212 = __BuildControl__control212()
            __parser.AddParsedSubObject(__ctrl212)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        "))

            ' 213 and 216 are HtmlTableCell controls added directly, so they render their own cell
            ' tags. That is why the literal before 213 ends without opening a th and the one after
            ' 216 opens the next th itself.
            Dim __ctrl213 As HtmlTableCell
            __ctrl213 = __BuildControl__control213()
            __parser.AddParsedSubObject(__ctrl213)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        "))

            Dim __ctrl216 As HtmlTableCell
            __ctrl216 = __BuildControl__control216()
            __parser.AddParsedSubObject(__ctrl216)
            ' This cell spans two columns, so the row's cell count does not match its column count
            ' one to one.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + vbCrLf + vbCrLf + "                                        <th colspan=""2"">" + vbCrLf + "                                            "))

            Dim __ctrl218 As HtmlInputText
            __ctrl218 = __BuildControl__control218()
            __parser.AddParsedSubObject(__ctrl218)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + vbCrLf + "                                        </th>" + vbCrLf + vbCrLf + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl219 As HtmlInputText
            __ctrl219 = __BuildControl__control219()
            __parser.AddParsedSubObject(__ctrl219)
            ' The cell around 220 is styled display: none. The input is still rendered and posted
            ' with the form, but it is never shown.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th style=""display: none;"">" + vbCrLf + "                                            "))

            Dim __ctrl220 As HtmlInputText
            __ctrl220 = __BuildControl__control220()
            __parser.AddParsedSubObject(__ctrl220)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl221 As HtmlInputText
            __ctrl221 = __BuildControl__control221()
            __parser.AddParsedSubObject(__ctrl221)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl222 As HtmlInputText
            __ctrl222 = __BuildControl__control222()
            __parser.AddParsedSubObject(__ctrl222)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl223 As HtmlInputText
            __ctrl223 = __BuildControl__control223()
            __parser.AddParsedSubObject(__ctrl223)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl224 As HtmlInputText
            __ctrl224 = __BuildControl__control224()
            __parser.AddParsedSubObject(__ctrl224)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl225 As HtmlInputText
            __ctrl225 = __BuildControl__control225()
            __parser.AddParsedSubObject(__ctrl225)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl226 As HtmlInputText
            __ctrl226 = __BuildControl__control226()
            __parser.AddParsedSubObject(__ctrl226)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                            "))

            Dim __ctrl227 As HtmlInputHidden
            __ctrl227 = __BuildControl__control227()
            __parser.AddParsedSubObject(__ctrl227)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl228 As HtmlInputText
            __ctrl228 = __BuildControl__control228()
            __parser.AddParsedSubObject(__ctrl228)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        "))

            ' A second pair of server-side cells (229, 232), handled the same way as 213 and 216:
            ' the literals around them carry no th tags of their own.
            Dim __ctrl229 As HtmlTableCell
            __ctrl229 = __BuildControl__control229()
            __parser.AddParsedSubObject(__ctrl229)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        "))

            Dim __ctrl232 As HtmlTableCell
            __ctrl232 = __BuildControl__control232()
            __parser.AddParsedSubObject(__ctrl232)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        <th >" + vbCrLf + "                                            "))

            Dim __ctrl235 As HtmlInputText
            __ctrl235 = __BuildControl__control235()
            __parser.AddParsedSubObject(__ctrl235)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + vbCrLf + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl236 As HtmlInputText
            __ctrl236 = __BuildControl__control236()
            __parser.AddParsedSubObject(__ctrl236)
            ' Input 237 sits in a cell spanning three columns.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th colspan=""3"">" + vbCrLf + "                                            "))

            Dim __ctrl237 As HtmlInputText
            __ctrl237 = __BuildControl__control237()
            __parser.AddParsedSubObject(__ctrl237)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            ' The last two cells each hold an ImageButton (238, 239). Unlike the plain HTML
            ' inputs, these post back when clicked.
            Dim __ctrl238 As WebControls.ImageButton
            __ctrl238 = __BuildControl__control238()
            __parser.AddParsedSubObject(__ctrl238)
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                        <th>" + vbCrLf + "                                            "))

            Dim __ctrl239 As WebControls.ImageButton
            __ctrl239 = __BuildControl__control239()
            __parser.AddParsedSubObject(__ctrl239)
            ' Closes the last cell, the row and the table, which ends the footer's markup.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </th>" + vbCrLf + "                                    </tr>" + vbCrLf + "                                    </table>" + vbCrLf + "                                "))

        End Sub

        ''' <summary>
        ''' Creates the entry repeater and assigns its three templates. The templates are delegates,
        ''' so the header (104), item (146) and footer (197) methods run only when the repeater
        ''' instantiates them during data binding, not here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptr_InOutEntry() As System.Web.UI.WebControls.Repeater
            Dim __ctrl As Repeater

            __ctrl = New global.System.Web.UI.WebControls.Repeater

            ' The field is assigned before the templates are set, so page code can use
            ' rptr_InOutEntry as soon as this function returns.
            Me.rptr_InOutEntry = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control104))
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control146))
            __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control197))

            __ctrl.ID = "rptr_InOutEntry"

            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden input starting with an empty Value. Any date it carries is set after construction
        ''' and round-trips through the form on postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnminDate() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As HtmlInputHidden

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputHidden

            Me.hdnminDate = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "hidden"
            __ctrl.ID = "hdnminDate"
            __ctrl.Value = ""

            Return __ctrl
        End Function

        ''' <summary>
        ''' Same pattern as hdnminDate: an empty hidden input whose value is filled in after
        ''' construction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnmaxDate() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As HtmlInputHidden

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputHidden

            Me.hdnmaxDate = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "hidden"
            __ctrl.ID = "hdnmaxDate"
            __ctrl.Value = ""

            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden input for the selected date. It also starts empty, so code that reads it must
        ''' handle an empty string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSelDate() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As HtmlInputHidden

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputHidden

            Me.hidSelDate = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "hidden"
            __ctrl.ID = "hidSelDate"
            __ctrl.Value = ""

            Return __ctrl
        End Function

        ''' <summary>
        ''' Header template of rptr_History. The whole header is one literal control with no server
        ''' controls inside, so FindControl finds nothing within it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control240(ByVal __ctrl As System.Web.UI.Control)

            Dim __parser As System.Web.UI.IParserAccessor

            __parser = __ctrl

            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14378, 1842, True))

        End Sub

        ''' <summary>
        ''' The two constructor arguments are the counts of static and data-bound strings: 9 and 8.
        ''' At render time they interleave as static 0, bound 0, static 1, bound 1 ... bound 7,
        ''' static 8. Bound value i therefore lands right after static string i. For example,
        ''' RowSlno (bound 0) goes into the first td that static 0 opens.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control242() As System.Web.UI.DataBoundLiteralControl

            Dim __ctrl As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(9, 8)

            __ctrl.TemplateControl = Me

            ' Opens the row and the first cell, which receives RowSlno.
            __ctrl.SetStaticString(0, vbCrLf + "                                    <tr>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            ' Closes the first cell and opens a hidden cell, so SLNO (bound 1) is rendered into
            ' the page but not displayed.
            __ctrl.SetStaticString(1, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td style=""display: none;"">" + vbCrLf + "                                            ")

            __ctrl.SetStaticString(2, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            __ctrl.SetStaticString(3, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            ' Opens the cell that receives INTAKE_SUM (bound 4). Its written form "<td >" has no
            ' effect on the output.
            __ctrl.SetStaticString(4, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td >" + vbCrLf + "                                            ")

            __ctrl.SetStaticString(5, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            __ctrl.SetStaticString(6, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            __ctrl.SetStaticString(7, vbCrLf + "                                        </td>" + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            ' The ninth static string opens a final cell and leaves it open. The edit button is
            ' added into that cell, and the closing literal in the item template ends it.
            __ctrl.SetStaticString(8, vbCrLf + "                                        </td>" + vbCrLf + "                                        " + vbCrLf + "                                        <td>" + vbCrLf + "                                            ")

            ' Bound strings are filled only when DataBinding fires. Before DataBind runs on the
            ' repeater, these eight slots render as nothing.
            AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control242)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Runs once per history row as it binds. BindingContainer is cast to RepeaterItem, so the
        ''' cast throws InvalidCastException if this control is placed in any other kind of
        ''' container. DataItem is late-bound and indexed by column name, so a missing column raises
        ''' an error at bind time. Each value goes through Convert.ToString with the request's
        ''' current culture, so dates and decimals render in that culture's format. For example, the
        ''' same INDATE can appear as day-first or month-first depending on the request culture.
        ''' </summary>
        Public Sub __DataBind__control242(ByVal sender As Object, ByVal e As System.EventArgs)

            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim __ctrl As System.Web.UI.DataBoundLiteralControl
            __ctrl = CType(sender, System.Web.UI.DataBoundLiteralControl)
            container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            ' Slot indexes must stay in step with the static strings. Inserting a column means
            ' shifting every later index and raising both counts in the constructor.
            __ctrl.SetDataBoundString(0, System.Convert.ToString(container.DataItem("RowSlno"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(1, System.Convert.ToString(container.DataItem("SLNO"), System.Globalization.CultureInfo.CurrentCulture))

            ' INDATE is formatted exactly as the edit button's CommandArgument is, so the date
            ' shown in a row matches the argument that row's button sends.
            __ctrl.SetDataBoundString(2, System.Convert.ToString(container.DataItem("INDATE"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(3, System.Convert.ToString(container.DataItem("WEIGHT"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(4, System.Convert.ToString(container.DataItem("INTAKE_SUM"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(5, System.Convert.ToString(container.DataItem("OUTPUT_SUM"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(6, System.Convert.ToString(container.DataItem("INFTRANSQTY"), System.Globalization.CultureInfo.CurrentCulture))

            __ctrl.SetDataBoundString(7, System.Convert.ToString(container.DataItem("TOTALBALANCE"), System.Globalization.CultureInfo.CurrentCulture))

        End Sub

        ''' <summary>
        ''' Edit button rendered in each history row. It posts back with CommandName "EditRow",
        ''' which bubbles up through the repeater's ItemCommand, and carries the row's date as
        ''' CommandArgument. The fixed ID repeats in every row, but each RepeaterItem is a naming
        ''' container, so the rendered IDs differ per row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control243() As System.Web.UI.WebControls.ImageButton

            Dim __ctrl As System.Web.UI.WebControls.ImageButton
            __ctrl = New System.Web.UI.WebControls.ImageButton

            __ctrl.TemplateControl = Me
            ' The skin is applied before the explicit properties below, so those assignments
            ' override any values the skin sets.
            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ImageUrl = "../Img/Edit.png"

            __ctrl.Attributes("Style") = "padding: 2px"

            __ctrl.CommandName = "EditRow"

            __ctrl.CssClass = "NewButton"

            __ctrl.ID = "DietHistoryimgEdit"

            __ctrl.ToolTip = "Edit Item"

            ' CommandArgument is set only at data binding. It comes back on postback through the
            ' button's view state, not by reading the data source again.
            AddHandler __ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control243)

            Return __ctrl

        End Function

        ''' <summary>
        ''' Copies the row's INDATE as a current-culture string into CommandArgument. Whatever
        ''' handles EditRow receives this text, so it must parse it with the same culture to get the
        ''' same date back.
        ''' </summary>
        Public Sub __DataBinding__control243(ByVal sender As Object, ByVal e As System.EventArgs)

            Dim container As System.Web.UI.WebControls.RepeaterItem
            Dim __ctrl As System.Web.UI.WebControls.ImageButton
            __ctrl = CType(sender, System.Web.UI.WebControls.ImageButton)
            container = CType(__ctrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            __ctrl.CommandArgument = System.Convert.ToString(container.DataItem("INDATE"), System.Globalization.CultureInfo.CurrentCulture)

        End Sub

        ''' <summary>
        ''' Item template of rptr_History, run once per data row. It adds the data-bound literal,
        ''' then the edit button, then a closing literal. The button lands inside the td left open
        ''' by static string 8 only because of this order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control241(ByVal __ctrl As System.Web.UI.Control)

            Dim imgEditBtn As WebControls.ImageButton

            Dim __parser As System.Web.UI.IParserAccessor

            Dim DataBoundLiteralControl242 As System.Web.UI.DataBoundLiteralControl
            DataBoundLiteralControl242 = __BuildControl__control242()

            __parser = __ctrl

            __parser.AddParsedSubObject(DataBoundLiteralControl242)

            imgEditBtn = __BuildControl__control243()

            __parser.AddParsedSubObject(imgEditBtn)

            ' Closes the edit-button cell and the row, which completes the markup opened by static
            ' string 0.
            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                        </td>" + vbCrLf + "                                    </tr>" + vbCrLf + "                                "))

        End Sub

        ''' <summary>
        ''' Footer template of rptr_History. It only closes the table; the header template's literal
        ''' is where the table starts.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control244(ByVal __ctrl As System.Web.UI.Control)

            Dim __parser As System.Web.UI.IParserAccessor

            __parser = __ctrl

            __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf + "                                    </table>" + vbCrLf + "                                "))

        End Sub

        ''' <summary>
        ''' Creates the history repeater. Header (240), item (241) and footer (244) are delegates
        ''' that run when the repeater binds. If the data source has no rows, only the header and
        ''' footer render.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptr_History() As System.Web.UI.WebControls.Repeater
            Dim __ctrl As Repeater

            __ctrl = New global.System.Web.UI.WebControls.Repeater

            Me.rptr_History = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control240))
            __ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control241))
            __ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control244))

            __ctrl.ID = "rptr_History"

            Return __ctrl
        End Function

        ''' <summary>
        ''' Plain HTML button whose type is button, so clicking it neither submits the form nor
        ''' raises a server event by itself. No onclick is set here, unlike ViewButton.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnNew() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As HtmlInputButton

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputButton

            Me.btnNew = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "button"
            __ctrl.ID = "btnNew"
            __ctrl.Value = "View Today"

            __ctrl.Attributes("class") = "NewButton"

            __ctrl.Attributes("style") = "height: 30px; width: 100px;"

            Return __ctrl
        End Function

        ''' <summary>
        ''' On click, calls the client-side function DisplayPreviousEntryView(). Being type button,
        ''' it causes no postback of its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlViewButton() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As HtmlInputButton

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputButton

            Me.ViewButton = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "button"
            __ctrl.ID = "ViewButton"
            __ctrl.Value = "View Previous"

            __ctrl.Attributes("class") = "NewButton"

            __ctrl.Attributes("onclick") = "DisplayPreviousEntryView()"

            __ctrl.Attributes("style") = "height: 30px; width: 100px;"

            Return __ctrl
        End Function

        ''' <summary>
        ''' Another non-submitting HTML button. It has no onclick attribute in this builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnPreview() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As HtmlInputButton

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputButton

            Me.btnPreview = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "button"
            __ctrl.ID = "btnPreview"
            __ctrl.Value = "Preview"

            __ctrl.Attributes("class") = "NewButton"

            __ctrl.Attributes("style") = "height: 30px; width: 100px;"

            Return __ctrl
        End Function

        ''' <summary>
        ''' Server button that posts back to the page. With UseSubmitBehavior set to False, it
        ''' renders as an input of type button and posts back through the ASP.NET postback script
        ''' instead of native form submission. The "[Alt+S]" in Text is only label text; no
        ''' AccessKey is set here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As System.Web.UI.WebControls.Button
            Dim __ctrl As Button

            __ctrl = New global.System.Web.UI.WebControls.Button

            Me.btSave = __ctrl
            __ctrl.TemplateControl = Me
            ' The skin is applied first, so the class and style attributes set below take effect
            ' over it.
            __ctrl.ApplyStyleSheetSkin(Me)

            __ctrl.ID = "btSave"

            __ctrl.Text = "Save[Alt+S]"

            __ctrl.Attributes("class") = "NewButton"

            __ctrl.Attributes("Style") = "height: 30px; width: 100px;"

            __ctrl.UseSubmitBehavior = False

            Return __ctrl
        End Function

        ''' <summary>
        ''' Hidden with display: none and given no value. It is still rendered, so it stays in the
        ''' page's DOM under its ID.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As System.Web.UI.HtmlControls.HtmlInputButton
            Dim __ctrl As HtmlInputButton

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputButton

            Me.btnLoad = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "button"
            __ctrl.ID = "btnLoad"

            __ctrl.Attributes("style") = "display: none;"

            Return __ctrl
        End Function

        ''' <summary>
        ''' Unlike the date hidden fields, this one starts with the value "N". Code reading it sees
        ''' "N" until something changes it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidShowBladderIrrgn() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim __ctrl As HtmlInputHidden

            __ctrl = New global.System.Web.UI.HtmlControls.HtmlInputHidden

            Me.hidShowBladderIrrgn = __ctrl
            __ctrl.TemplateControl = Me

            __ctrl.Attributes("type") = "hidden"
            __ctrl.ID = "hidShowBladderIrrgn"
            __ctrl.Value = "N"

            Return __ctrl
        End Function

#End Region

    End Class

End Namespace

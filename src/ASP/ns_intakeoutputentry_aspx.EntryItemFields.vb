Option Explicit On


Namespace ASP
Partial Public Class ns_intakeoutputentry_aspx
    Inherits Global.NS_IntakeOutputEntry

    ''' <summary>
    ''' Copies the ParentInItem field of the current row into this hidden input. It runs only when
    ''' DataBind reaches the control, so Value stays empty until the repeater row is bound.
    ''' </summary>
    Public Sub __DataBinding__control156(ByVal sender As Object, ByVal e As System.EventArgs)
        ' CType throws InvalidCastException if this handler is ever attached to a control that is
        ' not an HtmlInputHidden, so every builder here subscribes it only to hidden inputs.
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        ' BindingContainer is the RepeaterItem that owns the row's controls. If the control is
        ' placed outside a repeater template the cast fails, and a Nothing container makes the
        ' next line throw a NullReferenceException.
        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the ("ParentInItem") lookup is late-bound and resolved at
        ' run time against the row object. A missing field throws at bind time. Convert.ToString
        ' turns Nothing or DBNull into an empty string and formats numbers with the current
        ' culture, so 1.5 becomes "1,5" under a culture that uses a comma as the decimal
        ' separator.
        target.Value = Convert.ToString(container.DataItem("ParentInItem"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Creates the per-row hidden input for ParentInItemCode. It is called each time the template
    ''' is instantiated, so every row gets its own control instance. DebuggerNonUserCode makes the
    ''' debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control157() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ' Setting TemplateControl to the page makes template-relative lookups and URL resolution
        ' go through this page rather than through the repeater.
        ctrl.TemplateControl = Me
        ' Writing type into the attribute collection keeps the rendered element an input of type
        ' hidden.
        ctrl.Attributes("type") = "hidden"
        ' The ID only needs to be unique inside one RepeaterItem, which is a naming container. The
        ' rendered name is prefixed with the item's unique ID, so the same ID repeats safely on
        ' every row.
        ctrl.ID = "hdn_ParentInItemCode"
        ' Without this subscription the input would render with an empty value. The handler fires
        ' when DataBind is called on the item or on an ancestor of it.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control157

        ' The control is returned without being added to any parent, so the caller is responsible
        ' for inserting it into the row's control tree.
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes ParentInItemCode into the row's second hidden input. ParentInItem, ParentInItemCode
    ''' and ParentInItemVal sit in separate inputs, so each one is submitted with the enclosing form
    ''' as its own named field.
    ''' </summary>
    Public Sub __DataBinding__control157(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ParentInItemCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the ParentInItemVal input, following the same steps and order as the other builders:
    ''' create, attach to the page, mark hidden, set ID, then subscribe to DataBinding.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control158() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_ParentInItemVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control158

        Return ctrl
    End Function

    ''' <summary>
    ''' Value is a string, so numeric data round-trips as text. For example, a bound 250 becomes
    ''' "250", and any code reading it back after postback must parse it again.
    ''' </summary>
    Public Sub __DataBinding__control158(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ParentInItemVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherInItem input. Its ID equals the field name with an hdn_ prefix, which is the
    ''' pattern every field-backed input here follows except hidInfusion.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control159() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherInItem"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control159

        Return ctrl
    End Function

    ''' <summary>
    ''' Uses the same late-bound lookup as the other handlers. Renaming the OtherInItem column in
    ''' the data source breaks this binding only at run time, not at build time.
    ''' </summary>
    Public Sub __DataBinding__control159(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherInItem"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherInItemCode input. Changing the ID here changes the posted field name for
    ''' every row, so anything that looks the control up by ID must change with it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control160() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherInItemCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control160

        Return ctrl
    End Function

    ''' <summary>
    ''' A DBNull OtherInItemCode renders as an empty value, which after postback cannot be told
    ''' apart from a genuinely empty string.
    ''' </summary>
    Public Sub __DataBinding__control160(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherInItemCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherInItemVal input in the same shape as the other builders.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control161() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherInItemVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control161

        Return ctrl
    End Function

    ''' <summary>
    ''' Formatting follows the culture of the thread handling the request, so the same stored
    ''' OtherInItemVal can render differently for two users with different cultures.
    ''' </summary>
    Public Sub __DataBinding__control161(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherInItemVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the BladderInItem input. Like the others, it holds data only once the owning
    ''' RepeaterItem is data-bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control162() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_BladderInItem"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control162

        Return ctrl
    End Function

    ''' <summary>
    ''' Reads BladderInItem from the row bound to the enclosing RepeaterItem, so each row's input
    ''' carries that row's value and never a neighbour's.
    ''' </summary>
    Public Sub __DataBinding__control162(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("BladderInItem"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the BladderInItemCode input. The DataBinding subscription is made before the control
    ''' is returned, so it is already wired when the row binds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control163() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_BladderInItemCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control163

        Return ctrl
    End Function

    ''' <summary>
    ''' Writes BladderInItemCode for the row. If the bound row lacks this field, the late-bound
    ''' lookup throws and binding of the whole repeater stops at that row.
    ''' </summary>
    Public Sub __DataBinding__control163(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("BladderInItemCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the BladderInItemVal input. Each call returns a fresh instance, so two rows never
    ''' share one control.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control164() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_BladderInItemVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control164

        Return ctrl
    End Function

    ''' <summary>
    ''' Converts BladderInItemVal with the current culture. A decimal such as 0.75 renders with that
    ''' culture's decimal separator.
    ''' </summary>
    Public Sub __DataBinding__control164(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("BladderInItemVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherOutVal input, the first of the out-side values bound in this group.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control165() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherOutVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control165

        Return ctrl
    End Function

    ''' <summary>
    ''' Writes OtherOutVal for the row. Nothing or DBNull becomes an empty string rather than
    ''' raising an error.
    ''' </summary>
    Public Sub __DataBinding__control165(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherOutVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the first of four numbered drain inputs. DrainOutVal1 through DrainOutVal4 each get
    ''' their own ID, so all four coexist in one row without name clashes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control166() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_DrainOutVal1"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control166

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds DrainOutVal1. Each numbered drain field has its own handler, so adding a fifth needs a
    ''' new builder and handler pair, not a change to this one.
    ''' </summary>
    Public Sub __DataBinding__control166(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DrainOutVal1"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the DrainOutVal2 input in the same way as DrainOutVal1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control167() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_DrainOutVal2"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control167

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds DrainOutVal2 from the same row object that the DrainOutVal1 handler reads.
    ''' </summary>
    Public Sub __DataBinding__control167(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DrainOutVal2"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the DrainOutVal3 input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control168() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_DrainOutVal3"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control168

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds DrainOutVal3. An empty Value here means the field was Nothing, DBNull or an empty
    ''' string.
    ''' </summary>
    Public Sub __DataBinding__control168(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DrainOutVal3"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the DrainOutVal4 input, the last of the numbered drain fields.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control169() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_DrainOutVal4"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control169

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds DrainOutVal4 with the same culture-dependent conversion as the other handlers.
    ''' </summary>
    Public Sub __DataBinding__control169(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("DrainOutVal4"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the UrineOutVal input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control170() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_UrineOutVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control170

        Return ctrl
    End Function

    ''' <summary>
    ''' Writes UrineOutVal for the row. The value is text, so any totals built from it must parse
    ''' the string back.
    ''' </summary>
    Public Sub __DataBinding__control170(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("UrineOutVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherOutItem input. It pairs with the OtherOutItemCode and OtherOutItemVal inputs
    ''' built next.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control171() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherOutItem"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control171

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds OtherOutItem for the row through the same late-bound DataItem lookup.
    ''' </summary>
    Public Sub __DataBinding__control171(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherOutItem"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherOutItemCode input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control172() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherOutItemCode"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control172

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds OtherOutItemCode. The ID hdn_OtherOutItemCode differs from hdn_OtherInItemCode, so in
    ''' and out codes stay separate in the posted form.
    ''' </summary>
    Public Sub __DataBinding__control172(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherOutItemCode"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the OtherOutItemVal input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control173() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_OtherOutItemVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control173

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds OtherOutItemVal using current-culture formatting.
    ''' </summary>
    Public Sub __DataBinding__control173(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("OtherOutItemVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the ItemInOutBal input, which holds whatever the data source supplies under that
    ''' name. Nothing here computes it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control174() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_ItemInOutBal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control174

        Return ctrl
    End Function

    ''' <summary>
    ''' Copies ItemInOutBal as is. A negative number keeps its sign in the culture's format, for
    ''' example "-20".
    ''' </summary>
    Public Sub __DataBinding__control174(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("ItemInOutBal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the NGTOutVal input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control175() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hdn_NGTOutVal"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control175

        Return ctrl
    End Function

    ''' <summary>
    ''' Binds NGTOutVal for the row.
    ''' </summary>
    Public Sub __DataBinding__control175(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("NGTOutVal"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the input with ID hidInfusion. Its ID does not follow the hdn_ naming, and it is
    ''' bound to a field with a different name.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control176() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hidInfusion"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control176

        Return ctrl
    End Function

    ''' <summary>
    ''' Reads the InfusionCheck field, not a field named after the control ID. Renaming either the
    ''' ID or the column leaves the other unchanged.
    ''' </summary>
    Public Sub __DataBinding__control176(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.HtmlControls.HtmlInputHidden = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)

        Dim container As System.Web.UI.WebControls.RepeaterItem = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = Convert.ToString(container.DataItem("InfusionCheck"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub
    ''' <summary>
    ''' Builds the hidRemarks input. Its DataBinding event is wired to __DataBinding__control177,
    ''' which fills Value when the row binds.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control177() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlInputHidden()
        ctrl.TemplateControl = Me
        ctrl.Attributes("type") = "hidden"
        ctrl.ID = "hidRemarks"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control177

        Return ctrl
    End Function

End Class
End Namespace

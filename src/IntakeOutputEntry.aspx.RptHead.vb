' Shows or hides the Bladder Irrigant columns of the RptHead repeater based on the hidden field
' hidShowBladderIrrgn. As each header, data and footer item is bound, its bladder cells are shown
' when the field holds exactly "Y" and hidden otherwise. Every item reads the same flag, so the
' flag must be set before the repeater is data-bound, or the header, rows and footer could
' disagree. The header also resizes its caption cells so their spans match the number of visible
' columns.
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Partial Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

#Region "Repeater header type and Repeater item type"

    ''' <summary>
    ''' Runs once for each repeater item. Item types other than header, footer, item and alternating
    ''' item, such as separators, pass through every branch unchanged. Each FindControl lookup
    ''' expects the named cell to exist in the matching template; if it is missing, the lookup
    ''' returns Nothing and the later property assignment throws.
    ''' </summary>
    Protected Sub RptHead_ItemDataBound(sender As Object, e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles RptHead.ItemDataBound
        'CAS-47096 to show hide Bladder Irrigant columns in repeater items of data rows.
        If e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem Then
            Dim tdBladderInItem As HtmlTableCell = CType(e.Item.FindControl("tdBladderInItem"), HtmlTableCell)
            Dim tdBladderInVal As HtmlTableCell = CType(e.Item.FindControl("tdBladderInVal"), HtmlTableCell)
            Dim tdBladderOutItem As HtmlTableCell = CType(e.Item.FindControl("tdBladderOutItem"), HtmlTableCell)
            Dim tdBladderOutVal As HtmlTableCell = CType(e.Item.FindControl("tdBladderOutVal"), HtmlTableCell)
            ' The comparison is exact and case-sensitive, so any other value, including "y" or an
            ' empty field, hides the columns.
            If hidShowBladderIrrgn.Value = "Y" Then
                tdBladderInItem.Visible = True
                tdBladderInVal.Visible = True
                tdBladderOutItem.Visible = True
                tdBladderOutVal.Visible = True
            Else
                ' Setting Visible to False on an HtmlTableCell stops it from being rendered, so
                ' the row emits no td for these four cells.
                tdBladderInItem.Visible = False
                tdBladderInVal.Visible = False
                tdBladderOutItem.Visible = False
                tdBladderOutVal.Visible = False
            End If
        End If

        'CAS-47096 to show hide Bladder Irrigant columns in repeater items of footer rows.
        If e.Item.ItemType = ListItemType.Footer Then
            Dim thFooterInItem As HtmlTableCell = CType(e.Item.FindControl("thFooterInItem"), HtmlTableCell)
            Dim thFooterInVal As HtmlTableCell = CType(e.Item.FindControl("thFooterInVal"), HtmlTableCell)
            Dim thFooterOutItem As HtmlTableCell = CType(e.Item.FindControl("thFooterOutItem"), HtmlTableCell)
            Dim thFooterOutVal As HtmlTableCell = CType(e.Item.FindControl("thFooterOutVal"), HtmlTableCell)
            If hidShowBladderIrrgn.Value = "Y" Then
                thFooterInItem.Visible = True
                thFooterInVal.Visible = True
                thFooterOutItem.Visible = True
                thFooterOutVal.Visible = True
            Else
                ' Hidden footer cells are handled differently from the data rows and header. They
                ' are still rendered and are only hidden with an inline display:none style, so
                ' they remain in the page markup.
                thFooterInItem.Attributes.Add("style", "display:none")
                thFooterInVal.Attributes.Add("style", "display:none")
                thFooterOutItem.Attributes.Add("style", "display:none")
                thFooterOutVal.Attributes.Add("style", "display:none")
            End If
        End If

        'CAS-47096 to show hide Bladder Irrigant columns in repeater items of header.
        If e.Item.ItemType = ListItemType.Header Then
            Dim thBladderIn As HtmlTableCell = CType(e.Item.FindControl("thBladderIn"), HtmlTableCell)
            Dim thrtBladderInItem As HtmlTableCell = CType(e.Item.FindControl("thrtBladderInItem"), HtmlTableCell)
            Dim thrtBladderOutItem As HtmlTableCell = CType(e.Item.FindControl("thrtBladderOutItem"), HtmlTableCell)
            Dim thBldderOut As HtmlTableCell = CType(e.Item.FindControl("thBldderOut"), HtmlTableCell)
            Dim hdrBladderItemIn As HtmlTableCell = CType(e.Item.FindControl("hdrBladderItemIn"), HtmlTableCell)
            Dim hdrBladdermlIn As HtmlTableCell = CType(e.Item.FindControl("hdrBladdermlIn"), HtmlTableCell)
            Dim hdrBladderItemOut As HtmlTableCell = CType(e.Item.FindControl("hdrBladderItemOut"), HtmlTableCell)
            Dim hdrBladdermlOut As HtmlTableCell = CType(e.Item.FindControl("hdrBladdermlOut"), HtmlTableCell)
            Dim thCapIntake As HtmlTableCell = CType(e.Item.FindControl("thCapIntake"), HtmlTableCell)
            Dim thCapOutput As HtmlTableCell = CType(e.Item.FindControl("thCapOutput"), HtmlTableCell)
            If hidShowBladderIrrgn.Value = "Y" Then
                thrtBladderInItem.Visible = True
                thrtBladderOutItem.Visible = True
                thBladderIn.Visible = True
                ' A span of 2 matches the two hdrBladder cells per side that sit beneath each
                ' bladder heading.
                thBladderIn.ColSpan = 2
                thBldderOut.Visible = True
                thBldderOut.ColSpan = 2
                hdrBladderItemIn.Visible = True
                hdrBladdermlIn.Visible = True
                hdrBladderItemOut.Visible = True
                hdrBladdermlOut.Visible = True
                ' With the bladder columns shown, the intake caption spans 11 columns and the
                ' output caption 11.
                thCapIntake.ColSpan = 11
                thCapOutput.ColSpan = 11
            Else
                thBladderIn.Visible = False
                thrtBladderInItem.Visible = False
                thrtBladderOutItem.Visible = False
                thBldderOut.Visible = False
                hdrBladderItemIn.Visible = False
                hdrBladdermlIn.Visible = False
                hdrBladderItemOut.Visible = False
                hdrBladdermlOut.Visible = False
                ' Without the two bladder sub-columns on each side, each caption shrinks from 11
                ' to 9 columns. For example, intake loses hdrBladderItemIn and hdrBladdermlIn.
                thCapIntake.ColSpan = 9
                thCapOutput.ColSpan = 9
            End If
        End If
    End Sub
#End Region

End Class

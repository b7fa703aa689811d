Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Web.SessionState

''' <summary>
''' The item list of the entry footer's item pickers (its clsDictList boxes): the items of the
''' item master's category (category) whose names start with the typed text (term), for the
''' signed-in outlet, as JSON objects with the item's name (label) and code. Served at
''' IntakeOutputItems.axd (Web.config).
''' </summary>
Public Class IntakeOutputItemList
    Implements IHttpHandler, IReadOnlySessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim items As DataTable = New IntakeOutputBLL().GetInOutItem(context.Request("term"), "", context.Request("category"), "1", "", CStr(context.Session("OutletCode")))
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(items.AsEnumerable().Select(Function(item) New With {.label = item("ITEM"), .code = item("CODE")})))
    End Sub

End Class

Namespace Cylaza.Mediware.CAS
    ' JSON for the page's pickers: ?kind=procedure|doctor|authority&term=...&scheme=...
    ' answers [{code, name, rate}] from the same lookups the page checks with.
    Public Class CasualtyLookup
        Implements IHttpHandler, IReadOnlySessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim term = If(context.Request("term"), "")
            Dim rows As New List(Of Dictionary(Of String, Object))
            If context.Session("HoCode") IsNot Nothing Then
                Select Case context.Request("kind")
                    Case "procedure"
                        For Each r As DataRow In New CAProceduresBLL().CA_GetProcedure(context.Session("HoCode").ToString(), If(context.Request("scheme"), ""), term).Rows
                            rows.Add(New Dictionary(Of String, Object) From {{"code", r("pd_code")}, {"name", r("pdc_desc")}, {"rate", r("pdn_rate")}})
                        Next
                    Case "doctor"
                        For Each r As DataRow In New CADoctorBLL().GetDoctors(" A.doc_status='Y'").Rows
                            If r("doc_name").ToString().Contains(term.ToUpper()) Then rows.Add(New Dictionary(Of String, Object) From {{"code", r("do_code")}, {"name", r("doc_name")}})
                        Next
                    Case "authority"
                        For Each r As DataRow In New CAProceduresBLL().GetDiscAuthorityList(term).Rows
                            rows.Add(New Dictionary(Of String, Object) From {{"code", r("da_code")}, {"name", r("dac_desc")}})
                        Next
                End Select
            End If
            context.Response.ContentType = "application/json"
            context.Response.Write(New JavaScriptSerializer().Serialize(rows))
        End Sub
    End Class
End Namespace

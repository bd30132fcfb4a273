' Stand-in for Stimulsoft's reporting libraries (commercial, not served). A template (.mrt) is the
' plain XML <StiReport><ReportAlias/><ReportDescription/></StiReport>; no license key is valid, so
' all output is marked unlicensed.
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Xml.Linq

Namespace Stimulsoft.Base

    Public Class StiLicense
        Public Shared Property Key As String
    End Class

End Namespace

Namespace Stimulsoft.Report

    Public Class StiReport
        Public Property ReportAlias As String
        Public Property ReportDescription As String
        Public ReadOnly Property Tables As New List(Of DataTable)

        ''' <summary>Replaces the report with the template: its alias and description, and no registered data.</summary>
        Public Sub Load(Path As String)
            Dim Doc As XDocument = XDocument.Load(Path)
            Tables.Clear()
            ReportAlias = CStr(Doc.Root.Element("ReportAlias"))
            ReportDescription = CStr(Doc.Root.Element("ReportDescription"))
        End Sub

        Public Sub RegData(Data As DataSet)
            For Each Table As DataTable In Data.Tables
                Tables.Add(Table)
            Next
        End Sub
    End Class

End Namespace

Namespace Stimulsoft.Report.Web

    Public MustInherit Class StiWebControl
        Inherits WebControl

        Public Property Report As StiReport

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.Write("<div id=""" & ClientID & """ class=""" & Me.GetType().Name & """>")
            ' The notice is written whatever StiLicense.Key holds, because this stub never reads
            ' the key, while the library drops its trial notice once a valid key is set.
            writer.Write("<div class=""sti-unlicensed"">Unlicensed: no valid license key</div>")
            If Report IsNot Nothing Then Render_Report(writer)
            writer.Write("</div>")
        End Sub

        Protected MustOverride Sub Render_Report(writer As HtmlTextWriter)

        Protected Shared Function Enc(Value As Object) As String
            Return HttpUtility.HtmlEncode(Convert.ToString(Value))
        End Function
    End Class

    ''' <summary>Shows the report's alias and each registered table with its rows.</summary>
    Public Class StiWebViewer
        Inherits StiWebControl

        Protected Overrides Sub Render_Report(writer As HtmlTextWriter)
            writer.Write("<h3 class=""sti-alias"">" & Enc(Report.ReportAlias) & "</h3>")
            For Each Table As DataTable In Report.Tables
                writer.Write("<table class=""sti-table"" data-name=""" & Enc(Table.TableName) & """><tr>")
                For Each Col As DataColumn In Table.Columns
                    writer.Write("<th>" & Enc(Col.ColumnName) & "</th>")
                Next
                writer.Write("</tr>")
                For Each Row As DataRow In Table.Rows
                    writer.Write("<tr>")
                    For Each Value As Object In Row.ItemArray
                        writer.Write("<td>" & Enc(Value) & "</td>")
                    Next
                    writer.Write("</tr>")
                Next
                writer.Write("</table>")
            Next
        End Sub
    End Class

    ''' <summary>Shows the template's alias and description and each registered table's columns.</summary>
    Public Class StiWebDesigner
        Inherits StiWebControl

        Protected Overrides Sub Render_Report(writer As HtmlTextWriter)
            writer.Write("<h3 class=""sti-alias"">" & Enc(Report.ReportAlias) & "</h3>")
            writer.Write("<p class=""sti-description"">" & Enc(Report.ReportDescription) & "</p>")
            For Each Table As DataTable In Report.Tables
                writer.Write("<ul class=""sti-datasource"" data-name=""" & Enc(Table.TableName) & """>")
                For Each Col As DataColumn In Table.Columns
                    writer.Write("<li>" & Enc(Col.ColumnName) & "</li>")
                Next
                writer.Write("</ul>")
            Next
        End Sub
    End Class

End Namespace

// Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports, not served; the .rpt layouts
// are not in the repository either). A ReportDocument keeps the report name it is loaded with and the
// data set it is handed, and writes that data out as a plain HTML document, one table per data table:
// to the browser where the code exports it, and ahead of the page where the code prints it (there is
// no printer behind a web server here).
using System;
using System.Data;
using System.IO;
using System.Text;
using System.Web;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class PrintOptions
    {
        public string PrinterName { get; set; }
        public PaperOrientation PaperOrientation { get; set; }
    }

    public class ReportDocument : IDisposable
    {
        string name = "Report";
        DataSet data = new DataSet();
        readonly PrintOptions printOptions = new PrintOptions();

        public PrintOptions PrintOptions { get { return printOptions; } }

        public void Load(string filename)
        {
            name = Path.GetFileNameWithoutExtension(filename);
        }

        public void SetDataSource(DataSet dataSet)
        {
            data = dataSet ?? new DataSet();
        }

        public void ExportToHttpResponse(ExportFormatType formatType, HttpResponse response, bool asAttachment, string attachmentName)
        {
            response.Clear();
            response.ContentType = "text/html";
            response.ContentEncoding = Encoding.UTF8;
            if (asAttachment)
                response.AppendHeader("Content-Disposition", "attachment; filename=" + attachmentName + ".html");
            response.Write(ToHtml());
            response.Flush();
            response.SuppressContent = true;
            if (HttpContext.Current != null) HttpContext.Current.ApplicationInstance.CompleteRequest();
        }

        public void PrintToPrinter(int nCopies, bool collated, int startPageN, int endPageN)
        {
            HttpContext context = HttpContext.Current;
            if (context == null) return;
            for (int i = 0; i < Math.Max(nCopies, 1); i++)
                context.Response.Write(ToHtml());
        }

        string ToHtml()
        {
            StringBuilder html = new StringBuilder();
            html.Append("<!DOCTYPE html>\n<html><head><meta charset=\"utf-8\"><title>").Append(HttpUtility.HtmlEncode(name)).Append("</title></head><body>\n");
            html.Append("<h1>").Append(HttpUtility.HtmlEncode(name)).Append("</h1>\n");
            if (!string.IsNullOrEmpty(printOptions.PrinterName))
                html.Append("<p>Printer: ").Append(HttpUtility.HtmlEncode(printOptions.PrinterName)).Append("</p>\n");
            foreach (DataTable table in data.Tables)
            {
                html.Append("<h2>").Append(HttpUtility.HtmlEncode(table.TableName)).Append("</h2>\n<table border=\"1\">\n<tr>");
                foreach (DataColumn column in table.Columns)
                    html.Append("<th>").Append(HttpUtility.HtmlEncode(column.ColumnName)).Append("</th>");
                html.Append("</tr>\n");
                foreach (DataRow row in table.Rows)
                {
                    if (row.RowState == DataRowState.Deleted) continue;
                    html.Append("<tr>");
                    foreach (DataColumn column in table.Columns)
                        html.Append("<td>").Append(HttpUtility.HtmlEncode(Convert.ToString(row[column]))).Append("</td>");
                    html.Append("</tr>\n");
                }
                html.Append("</table>\n");
            }
            html.Append("</body></html>\n");
            return html.ToString();
        }

        public void Close() { }

        public void Dispose() { }
    }
}

// Stand-in for CrystalDecisions.Shared (Crystal Reports, not served): the export formats and paper
// orientation that the school site's report page names.
namespace CrystalDecisions.Shared
{
    public enum ExportFormatType { NoFormat, CrystalReport, RichText, WordForWindows, Excel, PortableDocFormat, HTML32, HTML40, ExcelRecord }

    public enum PaperOrientation { DefaultPaperOrientation, Portrait, Landscape }
}

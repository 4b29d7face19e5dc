/*
 * Extension methods over Telerik Reporting types that render a report document to bytes in a fixed
 * set of export formats, find a report item by name, and build ReportBook instances. Each public
 * export method passes a format literal, and sometimes device settings, to the private To method,
 * which checks the format and renders through ReportProcessor. Every book-building overload ends
 * in AddPage(ReportBook, Report), which changes the report's Name before adding it, so building a
 * book alters the reports passed in.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Telerik.Reporting;

namespace MilaLia.Reporting
{
    public static class Extensions
    {
        private const string invalidArgumentMessageTemplate = "Invalid format {0}. Allowed formats are {1}.";

        /// <summary>
        /// To compares the upper-cased format against this list; each public export method passes a
        /// literal that is in it.
        /// </summary>
        private static string[] allowedFormats = new[] { "PDF", "DOCX", "XLS", "XLSX", "CSV", "RTF", "PPTX", "IMAGE" };

        /// <summary>
        /// Static initializers run in declaration order, so this join needs allowedFormats to stay
        /// declared above it.
        /// </summary>
        private static string allowedFormatsFlat = string.Join(",", allowedFormats);

        public static ReportItemBase FindBy(this IReportDocument report, string name)
        {
            // Takes the first report whose DocumentName equals the outer document's DocumentName;
            // First throws InvalidOperationException if none matches.
            var reportDocument = report.Reports.First(r => r.DocumentName == report.DocumentName) as Report;

            // The search goes only two levels deep, through the report's top-level items and then
            // their direct children, and returns the first name match.
            return reportDocument.Items
                .SelectMany(i => i.Items)
                .First(i => i.Name == name);
        }

        public static byte[] ToPDF(this IReportDocument report)
        {
            return To(report, "PDF");
        }

        public static byte[] ToWord2007(this IReportDocument report)
        {
            return To(report, "DOCX");
        }

        
        public static byte[] ToExcel97(this IReportDocument report, bool comRodape=false)
        {
            var parameters = new Hashtable();
            // The flag is inverted: passing true sends UseNativePageFooter as false, and the
            // default false sends true.
            parameters.Add("UseNativePageFooter", !comRodape);
            return To(report, "XLS", parameters);
        }

        public static byte[] ToExcel2007(this IReportDocument report, bool comRodape=false)
        {
            var parameters = new Hashtable();
            parameters.Add("UseNativePageFooter", !comRodape);
            return To(report, "XLSX", parameters);
        }

        public static byte[] ToCSV(this IReportDocument report)
        {
            return To(report, "CSV");
        }

        public static byte[] ToRTF(this IReportDocument report)
        {
            return To(report, "RTF");
        }

        public static byte[] ToPowerPoint2007(this IReportDocument report)
        {
            return To(report, "PPTX");
        }

        public static byte[] ToImage(this IReportDocument report)
        {
            return To(report, "IMAGE");
        }

        private static byte[] To(this IReportDocument report, string format, Hashtable deviceInfo = null)
        {
            // Upper-casing lets "pdf" pass the check, and the renderer then receives the same
            // upper-cased name.
            var formatFlat = format.ToUpper();

            if (!allowedFormats.Contains(formatFlat))
                throw new ArgumentException(string.Format(
                    invalidArgumentMessageTemplate,
                    formatFlat,
                    allowedFormatsFlat),
                    "format");

            // Callers without device settings still give RenderReport a table, just an empty one.
            if (deviceInfo == null)
                deviceInfo = new Hashtable();

            var instanceReportSource = new InstanceReportSource { ReportDocument = report };

            var result = new Telerik.Reporting.Processing.ReportProcessor().RenderReport(formatFlat, instanceReportSource, deviceInfo);

            return result.DocumentBytes;
        }

        public static ReportBook AsBook(this IReportDocument report)
        {
            // Only the document's first report goes into the book.
            return AsBook(report.Reports.First());
        }

        public static ReportBook AsBook(this Report report)
        {
            var book = new ReportBook();

            AddPage(book, report);

            return book;
        }

        public static ReportBook AsBook(this List<IReportDocument> reports)
        {
            var book = new ReportBook();

            AddPages(book, reports);

            return book;
        }

        public static ReportBook AsBook(this List<Report> reports)
        {
            var book = new ReportBook();

            AddPages(book, reports);

            return book;
        }

        public static void Join(this ReportBook mainBook, List< ReportBook> remainingBooks )
        {
            // Books are merged in list order, and each report is renamed again against mainBook's
            // count, so a report named "Sales p. 1" added as the fourth report becomes "Sales p. 1
            // p. 4".
            remainingBooks.ForEach(b => mainBook.AddPages(b.Reports.ToList()));
        }

        /// <summary>
        /// Add pages na montagem do livro.
        /// </summary>
        public static void AddPages(this ReportBook book, List<IReportDocument> reports)
        {
            reports.ForEach(r => book.AddPage(r));
        }

        public static void AddPages(this ReportBook book, List<Report> reports)
        {
            reports.ForEach(r => book.AddPage(r));
        }

        public static void AddPage(this ReportBook book, IReportDocument report)
        {
            AddPage(book, report.Reports.First());
        }

        public static void AddPage(this ReportBook book, Report report)
        {
            // The suffix is the report's position after adding: a book holding 2 reports turns
            // "Sales" into "Sales p. 3".
            report.Name = report.Name+" p. "+(book.Reports.Count+1).ToString(); // Isso evita que os relatório se desconfigurem, do Name do report
            book.Reports.Add(report);
        }

    }
}

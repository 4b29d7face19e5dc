/*
 * Carries a status string and a byte array, and reports success only when the array holds data.
 */
using Telerik.Reporting;


namespace MilaLia.Reporting
{
    public class ReportResult
    {
        private string status;
        private byte[] content;
        public string Status
        {
            get { return status; }
            set { status = value; }
        }

        public byte[] Content
        {
            get { return content; }
            set { content = value; }
        }

        public bool Success
        {
            get
            {
                // Status is not checked here; a null or zero-length Content gives false, and one
                // byte or more gives true.
                return Content != null && Content.Length > 0;
            }
        }


    }
}

using System.IO;

namespace TeltaTia.Revenue
{
    /// <summary>
    /// A CSV file of invoices to import, with the values every imported invoice gets. The values
    /// travel as form fields, so each must be set (an empty string rather than null).
    /// </summary>
    public class WC_CsvInvoiceImportSettings
    {
        public Stream FileStream { get; set; }
        public string BatchNumber { get; set; } = "";
        public string InvoiceDate { get; set; } = "";
        public string ServicePeriod { get; set; } = "";
        public string Terms { get; set; } = "";
        public string NotificationEmail { get; set; } = "";
    }

    /// <summary>
    /// What the web API found when it checked a CSV invoice file before the import.
    /// </summary>
    public class WC_CsvImportValidationResults
    {
    }
}

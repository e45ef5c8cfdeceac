using System;
using System.Collections.Generic;

namespace TeltaTia.Vertical.HBA
{
    /// <summary>
    /// The home builders' association data of a profile.
    /// </summary>
    public class WC_HBAProfile
    {
        public int ProfileId { get; set; }
    }

    /// <summary>
    /// A profile found by the HBA profile search.
    /// </summary>
    public class WC_HbaSearchResult
    {
    }

    /// <summary>
    /// A code of an HBA pick list (address types, dollar volumes, membership statuses, ...) keyed by
    /// a number.
    /// </summary>
    public class WC_HbaCodeInt
    {
        public int Code { get; set; }
        public string Descr { get; set; }
    }

    /// <summary>
    /// A code of an HBA pick list (business activities) keyed by text.
    /// </summary>
    public class WC_HbaCodeString
    {
        public string Code { get; set; }
        public string Descr { get; set; }
    }

    /// <summary>
    /// How the amount of one HBA transaction type is worked out.
    /// </summary>
    public class WC_HbaTranTypeFormula
    {
    }

    /// <summary>
    /// One profile change to send to the national association; the grid shows its columns.
    /// </summary>
    public class WC_HbaBelbetoExport
    {
        public int ProfileId { get; set; }
    }

    /// <summary>
    /// A problem in a profile change that keeps it from being exported.
    /// </summary>
    public class WC_HbaValidationIssue
    {
        public int LineNumber { get; set; }
        public string ValidationIssue { get; set; }
        public int ProfileId { get; set; }
    }

    /// <summary>
    /// The profile changes waiting for export, with the problems found in them.
    /// </summary>
    public class WC_HbaBelbetoExportResult
    {
        public List<WC_HbaBelbetoExport> Results { get; set; } = new List<WC_HbaBelbetoExport>();
        public List<WC_HbaValidationIssue> ValidationIssues { get; set; } = new List<WC_HbaValidationIssue>();
    }

    /// <summary>
    /// One export run; the batch pick list shows DisplayName and keeps Id.
    /// </summary>
    public class WC_HbaBelbetoBatch
    {
        public int Id { get; set; }
        public string DisplayName { get; set; }
        public DateTime BatchDate { get; set; }
    }
}

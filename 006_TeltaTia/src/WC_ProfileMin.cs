using System;
using System.Collections.Generic;

namespace TeltaTia
{
    /// <summary>
    /// Minimim Profile Object Used in List Controls
    /// </summary>
    public class WC_ProfileMin
    {
        /// <summary>
        /// Profile ID
        /// </summary>
        public int ProfileId { get; set; }

        /// <summary>
        /// Is Organization (true = org, false=ind)
        /// </summary>
        public bool OrgInd { get; set; }

        /// <summary>
        /// Is Member Profile?
        /// </summary>
        public bool Member { get; set; }

        /// <summary>
        /// Is Prospect Profile?
        /// </summary>
        public bool Prospect { get; set; }

        /// <summary>
        /// Email Address
        /// </summary>
        public string Email { get; set; }

        /// <summary>
        /// Report Name
        /// </summary>
        public string ReportName { get; set; }

        /// <summary>
        /// Organization Name
        /// </summary>
        public string OrgName { get; set; }

        /// <summary>
        /// Person's First Name
        /// </summary>
        public string FirstName { get; set; }

        /// <summary>
        /// Person's Last Name
        /// </summary>
        public string LastName { get; set; }

        /// <summary>
        /// Person's Title
        /// </summary>
        public string Title { get; set; }

        /// <summary>
        /// Work Phone
        /// </summary>
        public string WorkPhone { get; set; }

        /// <summary>
        /// Home Phone
        /// </summary>
        public string HomePhone { get; set; }

        /// <summary>
        /// Cell Phone
        /// </summary>
        public string CellPhone { get; set; }

        /// <summary>
        /// Profile Address Line 1
        /// </summary>
        public string Address1 { get; set; }

        /// <summary>
        /// Profile Address Line 2
        /// </summary>
        public string Address2 { get; set; }

        /// <summary>
        /// Profile City
        /// </summary>
        public string City { get; set; }

        /// <summary>
        /// Profile State
        /// </summary>
        public string State { get; set; }

        /// <summary>
        /// Profile Postal Code
        /// </summary>
        public string Zip { get; set; }

        /// <summary>
        /// Primary Related Profile Name
        /// </summary>
        public string MainRelatedProfileName { get; set; }

        /// <summary>
        /// Primary Related Profile ID
        /// </summary>
        public int MainRelatedProfileId { get; set; }
    }
}

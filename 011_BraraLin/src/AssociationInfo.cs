/*
 * Holds an organization's details: name, postal address, contact details, mission, logo paths,
 * social links and service areas, plus optional time-zone and vertical-type IDs.
 */
using System;

namespace BraraLin
{
    public class AssociationInfo:EntityBase
    {
        public int AssociationID { get; set; }
        public string OrgName { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string City { get; set; }
        public string State { get; set; }
        public string Zip { get; set; }
        /// <summary>
        /// Zip and ZipExt are stored as two separate strings, so any code that needs a full postal
        /// code has to join them.
        /// </summary>
        public string ZipExt { get; set; }
        public string Mission { get; set; }
        public string LogoPath { get; set; }
        public string PayPalEmail { get; set; }
        public string Email { get; set; }
        public string Phone { get; set; }
        public string County { get; set; }
        public string Fax { get; set; }
        public string TPNCode { get; set; }
        public string Website { get; set; }
        public string ReportLogoPath { get; set; }
        public string Country { get; set; }
        public string AreasServed { get; set; }
        public string FacebookURL { get; set; }
        public string TwitterURL { get; set; }
        /// <summary>
        /// TimeZoneID has no reference property here, while AssociationVerticalTypeId pairs with
        /// the AssociationVerticalType reference below.
        /// </summary>
        public Nullable<int> TimeZoneID { get; set; }
        public Nullable<int> AssociationVerticalTypeId { get; set; }
    
        public virtual AssociationVerticalType AssociationVerticalType { get; set; }
    }
}

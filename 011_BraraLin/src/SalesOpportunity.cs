/*
 * Tracks a sales opportunity for an optional profile and revenue item. Its stages (started,
 * closed, expired or lost) are each a nullable flag with its own date, alongside estimated,
 * actual, initial and renewal amounts and proposal and agreement text. Probability, Source and
 * LostReason are strings, while separate navigation properties point to the matching lookup types.
 * The constructor starts contacts, invoice lines, histories and tasks as empty sets, and
 * SalesOpportunityHistory repeats every scalar field here.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class SalesOpportunity : EntityBase
    {
        public SalesOpportunity()
        {
            this.Contacts = new HashSet<Contact>();
            this.InvoiceLineItems = new HashSet<InvoiceLineItem>();
            this.SalesOpportunityHistories = new HashSet<SalesOpportunityHistory>();
            this.Tasks = new HashSet<Task>();
        }
    
        public int SalesID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        /// <summary>
        /// WorkingWithProfileID and ReferredByProfileID are profile ids with no navigation property
        /// here; the class has only one Profile reference for three profile ids.
        /// </summary>
        public Nullable<int> WorkingWithProfileID { get; set; }
        public Nullable<int> ReferredByProfileID { get; set; }
        public Nullable<int> ItemNum { get; set; }
        public string Probability { get; set; }
        public Nullable<System.DateTime> EsitmatedClose { get; set; }
        public Nullable<double> EstimatedAmount { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// AssignedTo is an int?, while CreatedBy and LastChangedBy are strings, so the assignee
        /// and the editors are recorded in different forms.
        /// </summary>
        public Nullable<int> AssignedTo { get; set; }
        /// <summary>
        /// Closed, Expired, Lost and Started are independent bool? flags; nothing in this class
        /// stops more than one being true or keeps each date in step with its flag.
        /// </summary>
        public Nullable<bool> Closed { get; set; }
        public Nullable<System.DateTime> ClosedDate { get; set; }
        public Nullable<bool> Expired { get; set; }
        public Nullable<System.DateTime> ExpireDate { get; set; }
        public Nullable<double> ActualAmount { get; set; }
        public string Source { get; set; }
        public Nullable<bool> Lost { get; set; }
        public Nullable<System.DateTime> LostDate { get; set; }
        public string LostReason { get; set; }
        public Nullable<bool> Started { get; set; }
        public Nullable<System.DateTime> DateStarted { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public string CreatedBy { get; set; }
        public string LastChangedBy { get; set; }
        /// <summary>
        /// LastChangeDate sits beside DateChanged; both are nullable, and this class sets neither.
        /// </summary>
        public Nullable<System.DateTime> LastChangeDate { get; set; }
        public Nullable<double> InitialPayment { get; set; }
        public string ProposalDescr { get; set; }
        public Nullable<double> RenewalAmount { get; set; }
        public string AgreementDescr { get; set; }
        public string PaymentTerms { get; set; }
        public string ProposalURL { get; set; }
        public string AgreementURL { get; set; }
        /// <summary>
        /// ProjectID is a nullable int with no matching navigation property.
        /// </summary>
        public Nullable<int> ProjectID { get; set; }
        public Nullable<double> ActualRenewalAmount { get; set; }
    
        public virtual ICollection<Contact> Contacts { get; set; }
        public virtual ICollection<InvoiceLineItem> InvoiceLineItems { get; set; }
        public virtual Profile Profile { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
        public virtual SalesOpportunityLostReason SalesOpportunityLostReason { get; set; }
        public virtual SalesOpportunityProbability SalesOpportunityProbability { get; set; }
        public virtual SalesOpportunitySource SalesOpportunitySource { get; set; }
        public virtual ICollection<SalesOpportunityHistory> SalesOpportunityHistories { get; set; }
        public virtual ICollection<Task> Tasks { get; set; }
    }
}

/*
 * Holds one stored state of a sales opportunity. It has the same scalar fields as
 * SalesOpportunity, plus its own SalesHistoryID, a nullable SalesID beside a SalesOpportunity
 * reference, and a DateInserted stamp. It keeps only Profile, RevenueItem and SalesOpportunity
 * references and has no collections. Nothing in this class copies values from an opportunity, so a
 * field added to SalesOpportunity has to be added here separately to keep the two shapes alike.
 */
namespace BraraLin
{
    using System;
    
    public class SalesOpportunityHistory : EntityBase
    {
        public int SalesHistoryID { get; set; }
        /// <summary>
        /// SalesID is nullable here, unlike the int SalesID on SalesOpportunity, so a history row
        /// can exist without an opportunity id.
        /// </summary>
        public Nullable<int> SalesID { get; set; }
        public Nullable<int> ProfileID { get; set; }
        public Nullable<int> WorkingWithProfileID { get; set; }
        public Nullable<int> ReferredByProfileID { get; set; }
        public Nullable<int> ItemNum { get; set; }
        /// <summary>
        /// Probability, Source and LostReason are plain strings here with no lookup references,
        /// unlike on SalesOpportunity.
        /// </summary>
        public string Probability { get; set; }
        public Nullable<System.DateTime> EsitmatedClose { get; set; }
        public Nullable<double> EstimatedAmount { get; set; }
        public string Descr { get; set; }
        public Nullable<int> AssignedTo { get; set; }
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
        public Nullable<System.DateTime> LastChangeDate { get; set; }
        public Nullable<double> InitialPayment { get; set; }
        public string ProposalDescr { get; set; }
        public Nullable<double> RenewalAmount { get; set; }
        public string AgreementDescr { get; set; }
        public string PaymentTerms { get; set; }
        public string ProposalURL { get; set; }
        public string AgreementURL { get; set; }
        public Nullable<int> ProjectID { get; set; }
        /// <summary>
        /// Only the history type has DateInserted; DateCreated and DateChanged remain separate
        /// fields.
        /// </summary>
        public Nullable<System.DateTime> DateInserted { get; set; }
        public Nullable<double> ActualRenewalAmount { get; set; }
    
        public virtual Profile Profile { get; set; }
        public virtual RevenueItem RevenueItem { get; set; }
        public virtual SalesOpportunity SalesOpportunity { get; set; }
    }
}

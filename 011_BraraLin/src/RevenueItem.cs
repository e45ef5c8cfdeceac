/*
 * Defines a revenue item: its name, prices, tax settings, debit and credit accounts, deferral
 * settings and proposal and agreement text. It has optional links to an accounting package, a
 * revenue group and a class type. It also exposes eleven collections of related records, from
 * billings and invoice lines to sales opportunities and web inputs. The constructor fills every
 * one of them with an empty HashSet, so a new item can be added to without null checks.
 */
namespace BraraLin
{
    using System;
    using System.Collections.Generic;
    
    public class RevenueItem : EntityBase
    {
        public RevenueItem()
        {
            this.Billings = new HashSet<Billing>();
            this.eCom_Items = new HashSet<eCom_Items>();
            this.eCom_ShippingType = new HashSet<eCom_ShippingType>();
            this.EventPrices = new HashSet<EventPrice>();
            this.InvoiceLineItems = new HashSet<InvoiceLineItem>();
            // Two RevenueItemsOptional sets match the RevenueItem and RevenueItem1 references on
            // RevenueItemsOptional; these classes don't fix which set follows which reference.
            this.RevenueItemsOptionals = new HashSet<RevenueItemsOptional>();
            this.RevenueItemsOptionals1 = new HashSet<RevenueItemsOptional>();
            this.RevenueItemTaxItems = new HashSet<RevenueItemTaxItem>();
            this.SalesOpportunities = new HashSet<SalesOpportunity>();
            this.SalesOpportunityHistories = new HashSet<SalesOpportunityHistory>();
            this.WebInputs = new HashSet<WebInput>();
        }
    
        public int ItemNum { get; set; }
        public string ItemName { get; set; }
        public string Descr { get; set; }
        /// <summary>
        /// Money fields here are double rather than decimal (PromoCode.Discount is decimal), so
        /// arithmetic is binary floating point: 0.1 + 0.2 gives 0.30000000000000004.
        /// </summary>
        public Nullable<double> UnitPrice { get; set; }
        public Nullable<bool> Taxable { get; set; }
        public Nullable<double> BasePrice { get; set; }
        public Nullable<double> FlatFee { get; set; }
        public string GLAccountNum { get; set; }
        public string NormalBalance { get; set; }
        public Nullable<bool> DuesType { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> DeferredRevenue { get; set; }
        public string DebitAccount { get; set; }
        public string CreditAccount { get; set; }
        public Nullable<bool> CashBasis { get; set; }
        /// <summary>
        /// TaxType is a bool?, and TaxPercent and TaxFlatAmount are separate doubles beside the
        /// Taxable flag; nothing in this class computes a tax from them.
        /// </summary>
        public Nullable<bool> TaxType { get; set; }
        public Nullable<double> TaxPercent { get; set; }
        public Nullable<double> TaxFlatAmount { get; set; }
        public Nullable<bool> Inactive { get; set; }
        public Nullable<bool> Pledge { get; set; }
        public string ProposalDescr { get; set; }
        /// <summary>
        /// The formula fields are plain strings; this class does not evaluate them.
        /// </summary>
        public string ProposalPriceFormula { get; set; }
        public string ProposalRenewalFormula { get; set; }
        public string AgreementDescr { get; set; }
        public string ProposalURL { get; set; }
        public string AgreementURL { get; set; }
        /// <summary>
        /// AccountingPackageID, RevenueGroupID and ClassTypeID are nullable, so an item may have no
        /// package, group or class type.
        /// </summary>
        public Nullable<int> AccountingPackageID { get; set; }
        /// <summary>
        /// PercentNotToDefer is a double; this class does not fix whether its scale is 0–1 or
        /// 0–100.
        /// </summary>
        public Nullable<double> PercentNotToDefer { get; set; }
        public Nullable<int> RevenueGroupID { get; set; }
        public Nullable<int> ClassTypeID { get; set; }
    
        public virtual AccountingPackage AccountingPackage { get; set; }
        public virtual ICollection<Billing> Billings { get; set; }
        public virtual ClassType ClassType { get; set; }
        public virtual ICollection<eCom_Items> eCom_Items { get; set; }
        public virtual ICollection<eCom_ShippingType> eCom_ShippingType { get; set; }
        public virtual ICollection<EventPrice> EventPrices { get; set; }
        public virtual ICollection<InvoiceLineItem> InvoiceLineItems { get; set; }
        public virtual RevenueGroup RevenueGroup { get; set; }
        public virtual ICollection<RevenueItemsOptional> RevenueItemsOptionals { get; set; }
        public virtual ICollection<RevenueItemsOptional> RevenueItemsOptionals1 { get; set; }
        public virtual ICollection<RevenueItemTaxItem> RevenueItemTaxItems { get; set; }
        public virtual ICollection<SalesOpportunity> SalesOpportunities { get; set; }
        public virtual ICollection<SalesOpportunityHistory> SalesOpportunityHistories { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}

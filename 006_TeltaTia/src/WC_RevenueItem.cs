/*
 * Describes one revenue item as a flat set of bindable properties: identity and naming, price
 * figures, tax settings, ledger account strings, status flags, proposal and agreement text, and
 * several numeric links to other records. Every setter stores the value in its private backing
 * field, then passes a new PropertyChangedEventArgs naming that property to the base class's
 * OnPropertyChanged. No setter validates, rounds or cross-checks its input, so relations such as
 * UnitPrice against BasePrice, or Taxable against the tax figures, are left to callers. Every
 * public property carries the WC_DataStructure(true) attribute.
 */
using System;

namespace TeltaTia
{
    public class WC_RevenueItem : WC_DataStructureBase
    {

        /// <summary>
        /// The notice is sent on every assignment, even when the new number equals the stored one,
        /// so listeners may see repeated notices for the same value.
        /// </summary>
        private int mint_ItemNum = 0;
        [WC_DataStructure(true)]
        public int ItemNum { get { return mint_ItemNum; } set { mint_ItemNum = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ItemNum")); } }
        /// <summary>
        /// String fields start as empty strings, not null, but the setters accept null, so readers
        /// cannot assume a non-null value once a caller has assigned one.
        /// </summary>
        private string mstr_ItemName = "";
        [WC_DataStructure(true)]
        public string ItemName { get { return mstr_ItemName; } set { mstr_ItemName = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ItemName")); } }
        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr { get { return mstr_Descr; } set { mstr_Descr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr")); } }
        /// <summary>
        /// Money amounts on this item are held as double, so a value such as 0.1 is stored as the
        /// nearest binary fraction, and sums of many prices can drift by tiny amounts unless the
        /// caller rounds them.
        /// </summary>
        private double mdbl_UnitPrice = 0;
        [WC_DataStructure(true)]
        public double UnitPrice { get { return mdbl_UnitPrice; } set { mdbl_UnitPrice = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("UnitPrice")); } }
        private bool mbol_Taxable = false;
        [WC_DataStructure(true)]
        public bool Taxable { get { return mbol_Taxable; } set { mbol_Taxable = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Taxable")); } }
        private double mdbl_BasePrice = 0;
        [WC_DataStructure(true)]
        public double BasePrice { get { return mdbl_BasePrice; } set { mdbl_BasePrice = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("BasePrice")); } }
        private double mdbl_FlatFee = 0;
        [WC_DataStructure(true)]
        public double FlatFee { get { return mdbl_FlatFee; } set { mdbl_FlatFee = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("FlatFee")); } }
        private string mstr_GLAccountNum = "";
        [WC_DataStructure(true)]
        public string GLAccountNum { get { return mstr_GLAccountNum; } set { mstr_GLAccountNum = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("GLAccountNum")); } }
        private string mstr_NormalBalance = "";
        [WC_DataStructure(true)]
        public string NormalBalance { get { return mstr_NormalBalance; } set { mstr_NormalBalance = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("NormalBalance")); } }
        private bool mbol_DuesType = false;
        [WC_DataStructure(true)]
        public bool DuesType { get { return mbol_DuesType; } set { mbol_DuesType = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DuesType")); } }
        /// <summary>
        /// DateTime.Today is read when the object is constructed, giving the local date at
        /// midnight. The value is never refreshed afterwards, so it keeps its construction date
        /// until a caller assigns it.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateCreated { get { return mdte_DateCreated; } set { mdte_DateCreated = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated")); } }
        /// <summary>
        /// Nothing in this class updates DateChanged when other properties change; it moves only
        /// when assigned directly.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateChanged { get { return mdte_DateChanged; } set { mdte_DateChanged = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged")); } }
        /// <summary>
        /// DeferredRevenue and CashBasis are independent flags; setting one does not clear or
        /// change the other.
        /// </summary>
        private bool mbol_DeferredRevenue = false;
        [WC_DataStructure(true)]
        public bool DeferredRevenue { get { return mbol_DeferredRevenue; } set { mbol_DeferredRevenue = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DeferredRevenue")); } }
        /// <summary>
        /// DebitAccount and CreditAccount are free-form strings, and nothing checks them against
        /// GLAccountNum or against each other.
        /// </summary>
        private string mstr_DebitAccount = "";
        [WC_DataStructure(true)]
        public string DebitAccount { get { return mstr_DebitAccount; } set { mstr_DebitAccount = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DebitAccount")); } }
        private string mstr_CreditAccount = "";
        [WC_DataStructure(true)]
        public string CreditAccount { get { return mstr_CreditAccount; } set { mstr_CreditAccount = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CreditAccount")); } }
        private bool mbol_CashBasis = false;
        [WC_DataStructure(true)]
        public bool CashBasis { get { return mbol_CashBasis; } set { mbol_CashBasis = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("CashBasis")); } }
        /// <summary>
        /// TaxType is a bool while TaxPercent and TaxFlatAmount are separate doubles; the class
        /// stores all three independently and never chooses between the two figures itself.
        /// </summary>
        private bool mbol_TaxType = false;
        [WC_DataStructure(true)]
        public bool TaxType { get { return mbol_TaxType; } set { mbol_TaxType = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaxType")); } }
        private double mdbl_TaxPercent = 0;
        [WC_DataStructure(true)]
        public double TaxPercent { get { return mdbl_TaxPercent; } set { mdbl_TaxPercent = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaxPercent")); } }
        private double mdbl_TaxFlatAmount = 0;
        [WC_DataStructure(true)]
        public double TaxFlatAmount { get { return mdbl_TaxFlatAmount; } set { mdbl_TaxFlatAmount = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("TaxFlatAmount")); } }
        /// <summary>
        /// Inactive and Pledge are plain flags with false defaults, and assigning them has no
        /// effect on any other property here.
        /// </summary>
        private bool mbol_Inactive = false;
        [WC_DataStructure(true)]
        public bool Inactive { get { return mbol_Inactive; } set { mbol_Inactive = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Inactive")); } }
        private bool mbol_Pledge = false;
        [WC_DataStructure(true)]
        public bool Pledge { get { return mbol_Pledge; } set { mbol_Pledge = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Pledge")); } }

        #region Proposal and Agreement Properties

        /// <summary>
        /// The proposal and agreement strings, including the two URL fields, are stored exactly as
        /// given, with no format check on ProposalPriceFormula, ProposalRenewalFormula or the URLs.
        /// </summary>
        private string mstr_ProposalDescr = "";
        [WC_DataStructure(true)]
        public string ProposalDescr { get { return mstr_ProposalDescr; } set { mstr_ProposalDescr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProposalDescr")); } }
        private string mstr_ProposalPriceFormula = "";
        [WC_DataStructure(true)]
        public string ProposalPriceFormula { get { return mstr_ProposalPriceFormula; } set { mstr_ProposalPriceFormula = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProposalPriceFormula")); } }
        private string mstr_ProposalRenewalFormula = "";
        [WC_DataStructure(true)]
        public string ProposalRenewalFormula { get { return mstr_ProposalRenewalFormula; } set { mstr_ProposalRenewalFormula = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProposalRenewalFormula")); } }
        private string mstr_AgreementDescr = "";
        [WC_DataStructure(true)]
        public string AgreementDescr { get { return mstr_AgreementDescr; } set { mstr_AgreementDescr = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AgreementDescr")); } }
        private string mstr_ProposalURL = "";
        [WC_DataStructure(true)]
        public string ProposalURL { get { return mstr_ProposalURL; } set { mstr_ProposalURL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ProposalURL")); } }
        private string mstr_AgreementURL = "";
        [WC_DataStructure(true)]
        public string AgreementURL { get { return mstr_AgreementURL; } set { mstr_AgreementURL = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AgreementURL")); } }
        /// <summary>
        /// AccountingPackageID, RevenueGroupID and ClassTypeID default to 0, which is what a newly
        /// constructed item reports until a caller assigns another value.
        /// </summary>
        private int mint_AccountingPackageID = 0;
        [WC_DataStructure(true)]
        public int AccountingPackageID { get { return mint_AccountingPackageID; } set { mint_AccountingPackageID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID")); } }
        /// <summary>
        /// PercentNotToDefer is an unchecked double starting at 0; values of any size, including
        /// negatives, are stored unchanged.
        /// </summary>
        private double mdbl_PercentNotToDefer = 0d;
        [WC_DataStructure(true)]
        public double PercentNotToDefer { get { return mdbl_PercentNotToDefer; } set { mdbl_PercentNotToDefer = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PercentNotToDefer")); } }
        private int mint_RevenueGroupID = 0;
        [WC_DataStructure(true)]
        public int RevenueGroupID { get { return mint_RevenueGroupID; } set { mint_RevenueGroupID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("RevenueGroupID")); } }
        private int mint_ClassTypeID = 0;
        [WC_DataStructure(true)]
        public int ClassTypeID { get { return mint_ClassTypeID; } set { mint_ClassTypeID = value; OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ClassTypeID")); } }

        #endregion

    }
}

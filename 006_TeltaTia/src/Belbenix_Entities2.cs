/*
 * Defines four property classes: a mobile extension of WC_Profile, and project, category log and
 * directory search records. Most properties follow one pattern: the getter returns a private
 * backing field, and the setter writes that field and then calls OnPropertyChanged, inherited from
 * the base class, with the property's own name. Because the field is written before the call,
 * listeners see the new value. The two list properties on WC_Profile_Mobile are the exception and
 * raise no notification. Backing fields are initialised so a new instance has empty strings, zero
 * numbers, false flags, empty lists and dates equal to the local date at construction.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Unlike the other classes in this file, this one is marked Serializable, extends WC_Profile
    /// rather than WC_DataStructureBase, and leaves its properties without the WC_DataStructure
    /// attribute.
    /// </summary>
    [Serializable()]
    public class WC_Profile_Mobile : WC_Profile
    {

        #region "Properties"

        /// <summary>
        /// Starts as an empty string. The setter stores any value, null included, and raises the
        /// SM_IconPath notification even when the new value equals the old one, because there is no
        /// comparison before the call.
        /// </summary>
        public string SM_IconPath
        {
            get { return mstr_SM_IconPath; }
            // The text passed to PropertyChangedEventArgs must match the property name exactly,
            // since listeners identify the changed property by that string. Renaming the property
            // without changing the string would make notifications report a name that no longer
            // exists.
            set { mstr_SM_IconPath = value; OnPropertyChanged(new PropertyChangedEventArgs("SM_IconPath")); }
        }

        /// <summary>
        /// Invoice_Current and Invoice_120 are independent doubles that start at 0. Nothing here
        /// sums them, checks their sign or rejects NaN, so every value is stored as given.
        /// </summary>
        public double Invoice_Current
        {
            get { return mdbl_Invoice_Current; }
            set { mdbl_Invoice_Current = value; OnPropertyChanged(new PropertyChangedEventArgs("Invoice_Current")); }
        }
        public double Invoice_120
        {
            get { return mdbl_Invoice_120; }
            set { mdbl_Invoice_120 = value; OnPropertyChanged(new PropertyChangedEventArgs("Invoice_120")); }
        }

        /// <summary>
        /// Billing_Dues and Billing_TotalBillings are not linked. For example, setting Billing_Dues
        /// to 50 leaves Billing_TotalBillings at whatever it held before, 0 on a new instance.
        /// </summary>
        public double Billing_Dues
        {
            get { return mdbl_Billing_Dues; }
            set { mdbl_Billing_Dues = value; OnPropertyChanged(new PropertyChangedEventArgs("Billing_Dues")); }
        }
        public double Billing_TotalBillings
        {
            get { return mdbl_Billing_TotalBillings; }
            set { mdbl_Billing_TotalBillings = value; OnPropertyChanged(new PropertyChangedEventArgs("Billing_TotalBillings")); }
        }

        /// <summary>
        /// Defaults to 0, and the setter accepts any int without a range check.
        /// </summary>
        public int WebContent_ContentID
        {
            get { return mint_WebContent_ContentID; }
            set { mint_WebContent_ContentID = value; OnPropertyChanged(new PropertyChangedEventArgs("WebContent_ContentID")); }
        }

        /// <summary>
        /// The getter hands out the backing list itself, so a caller that adds to ProfileRelations
        /// changes this object's list directly and no notification fires. The setter replaces the
        /// reference without calling OnPropertyChanged and accepts null, after which the getter
        /// returns null.
        /// </summary>
        public List<WC_ProfileRelation> ProfileRelations
        {
            get { return mlst_ProfileRelations; }
            set { mlst_ProfileRelations = value; }
        }

        /// <summary>
        /// Kept apart from ProfileRelations: adding an item to one list leaves the other unchanged.
        /// Replacing this list through the setter also raises no change notification.
        /// </summary>
        public List<WC_ProfileRelation_Mobile> ProfileRelationsMobile
        {
            get { return mlst_ProfileRelationsMobile; }
            set { mlst_ProfileRelationsMobile = value; }
        }

        /// <summary>
        /// LogoURL and LogoIcon are separate strings that start empty. Setting one never changes
        /// the other.
        /// </summary>
        public string LogoURL
        {
            get { return mstr_LogoURL; }
            set { mstr_LogoURL = value; OnPropertyChanged(new PropertyChangedEventArgs("LogoURL")); }
        }
        public string LogoIcon
        {
            get { return mstr_LogoIcon; }
            set { mstr_LogoIcon = value; OnPropertyChanged(new PropertyChangedEventArgs("LogoIcon")); }
        }

        #endregion

        #region "Private Members"

        /// <summary>
        /// String fields start as "" rather than null, so callers can use string members on them
        /// until a setter stores null.
        /// </summary>
        private string mstr_SM_IconPath = "";
        /// <summary>
        /// The double fields start at 0, which is what the getters report before any setter runs.
        /// </summary>
        private double mdbl_Invoice_Current = 0;
        private double mdbl_Invoice_120 = 0;
        private double mdbl_Billing_Dues = 0;
        private double mdbl_Billing_TotalBillings = 0;
        private int mint_WebContent_ContentID = 0;
        private string mstr_LogoURL = "";
        private string mstr_LogoIcon = "";
        /// <summary>
        /// These initialisers run once per instance, so each object gets its own empty lists. Two
        /// instances share a list only if a setter assigns the same list to both.
        /// </summary>
        private List<WC_ProfileRelation> mlst_ProfileRelations = new List<WC_ProfileRelation>();
        private List<WC_ProfileRelation_Mobile> mlst_ProfileRelationsMobile = new List<WC_ProfileRelation_Mobile>();

        #endregion

    }


    // ******************************************************************************
    // ' Project Business Logic
    // ******************************************************************************
    public class WC_Project : WC_DataStructureBase
    {

        /// <summary>
        /// Every property of WC_Project carries WC_DataStructure(true), and every setter stores the
        /// value before raising OnPropertyChanged with the property's name.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProjectID
        {
            get { return mint_ProjectID; }
            // Because the field is assigned before the notification, a handler that reads
            // ProjectID inside the event sees the new value.
            set { mint_ProjectID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProjectID")); }
        }

        [WC_DataStructure(true)]
        public string ProjectType
        {
            get { return mstr_ProjectType; }
            set { mstr_ProjectType = value; OnPropertyChanged(new PropertyChangedEventArgs("ProjectType")); }
        }

        /// <summary>
        /// ProfileID, EventID, AssignedTo, SoldBy and MainContactProfileID are plain ints that
        /// start at 0. Nothing here checks that they refer to an existing record.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set { mint_ProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProfileID")); }
        }

        [WC_DataStructure(true)]
        public int EventID
        {
            get { return mint_EventID; }
            set { mint_EventID = value; OnPropertyChanged(new PropertyChangedEventArgs("EventID")); }
        }

        [WC_DataStructure(true)]
        public int AssignedTo
        {
            get { return mint_AssignedTo; }
            set { mint_AssignedTo = value; OnPropertyChanged(new PropertyChangedEventArgs("AssignedTo")); }
        }

        [WC_DataStructure(true)]
        public int SoldBy
        {
            get { return mint_SoldBy; }
            set { mint_SoldBy = value; OnPropertyChanged(new PropertyChangedEventArgs("SoldBy")); }
        }

        [WC_DataStructure(true)]
        public string ProjectName
        {
            get { return mstr_ProjectName; }
            set { mstr_ProjectName = value; OnPropertyChanged(new PropertyChangedEventArgs("ProjectName")); }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }

        /// <summary>
        /// DateDue starts at the local date the instance was created, not at DateTime.MinValue.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateDue
        {
            get { return mdte_DateDue; }
            set { mdte_DateDue = value; OnPropertyChanged(new PropertyChangedEventArgs("DateDue")); }
        }

        /// <summary>
        /// Started and DateStarted are independent. Setting Started to true leaves DateStarted at
        /// its construction-day default unless it is set separately.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Started
        {
            get { return mbol_Started; }
            set { mbol_Started = value; OnPropertyChanged(new PropertyChangedEventArgs("Started")); }
        }

        [WC_DataStructure(true)]
        public DateTime DateStarted
        {
            get { return mdte_DateStarted; }
            set { mdte_DateStarted = value; OnPropertyChanged(new PropertyChangedEventArgs("DateStarted")); }
        }

        /// <summary>
        /// Completed and DateCompleted follow the same rule: neither setter changes the other
        /// field.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Completed
        {
            get { return mbol_Completed; }
            set { mbol_Completed = value; OnPropertyChanged(new PropertyChangedEventArgs("Completed")); }
        }

        [WC_DataStructure(true)]
        public DateTime DateCompleted
        {
            get { return mdte_DateCompleted; }
            set { mdte_DateCompleted = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCompleted")); }
        }

        [WC_DataStructure(true)]
        public string NotesA
        {
            get { return mstr_NotesA; }
            set { mstr_NotesA = value; OnPropertyChanged(new PropertyChangedEventArgs("NotesA")); }
        }

        [WC_DataStructure(true)]
        public string NotesB
        {
            get { return mstr_NotesB; }
            set { mstr_NotesB = value; OnPropertyChanged(new PropertyChangedEventArgs("NotesB")); }
        }

        [WC_DataStructure(true)]
        public string NotesC
        {
            get { return mstr_NotesC; }
            set { mstr_NotesC = value; OnPropertyChanged(new PropertyChangedEventArgs("NotesC")); }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set { mdte_DateCreated = value; OnPropertyChanged(new PropertyChangedEventArgs("DateCreated")); }
        }

        /// <summary>
        /// DateChanged is not updated by the other setters. Changing ProjectName leaves DateChanged
        /// as it was until DateChanged is set directly.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set { mdte_DateChanged = value; OnPropertyChanged(new PropertyChangedEventArgs("DateChanged")); }
        }

        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get { return mstr_ChangedBy; }
            set { mstr_ChangedBy = value; OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy")); }
        }

        /// <summary>
        /// Custom1 through Custom10 are ten free-form strings with identical behaviour, each
        /// starting as "".
        /// </summary>
        [WC_DataStructure(true)]
        public string Custom1
        {
            get { return mstr_Custom1; }
            set { mstr_Custom1 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom1")); }
        }

        [WC_DataStructure(true)]
        public string Custom2
        {
            get { return mstr_Custom2; }
            set { mstr_Custom2 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom2")); }
        }

        [WC_DataStructure(true)]
        public string Custom3
        {
            get { return mstr_Custom3; }
            set { mstr_Custom3 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom3")); }
        }

        [WC_DataStructure(true)]
        public string Custom4
        {
            get { return mstr_Custom4; }
            set { mstr_Custom4 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom4")); }
        }

        [WC_DataStructure(true)]
        public string Custom5
        {
            get { return mstr_Custom5; }
            set { mstr_Custom5 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom5")); }
        }

        [WC_DataStructure(true)]
        public string Custom6
        {
            get { return mstr_Custom6; }
            set { mstr_Custom6 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom6")); }
        }

        [WC_DataStructure(true)]
        public string Custom7
        {
            get { return mstr_Custom7; }
            set { mstr_Custom7 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom7")); }
        }

        [WC_DataStructure(true)]
        public string Custom8
        {
            get { return mstr_Custom8; }
            set { mstr_Custom8 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom8")); }
        }

        [WC_DataStructure(true)]
        public string Custom9
        {
            get { return mstr_Custom9; }
            set { mstr_Custom9 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom9")); }
        }

        [WC_DataStructure(true)]
        public string Custom10
        {
            get { return mstr_Custom10; }
            set { mstr_Custom10 = value; OnPropertyChanged(new PropertyChangedEventArgs("Custom10")); }
        }

        [WC_DataStructure(true)]
        public DateTime EstimatedStartDate
        {
            get { return mdte_EstimatedStartDate; }
            set { mdte_EstimatedStartDate = value; OnPropertyChanged(new PropertyChangedEventArgs("EstimatedStartDate")); }
        }

        /// <summary>
        /// OriginalDateDue is never copied from DateDue. Both start at the construction date and
        /// change only through their own setters.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime OriginalDateDue
        {
            get { return mdte_OriginalDateDue; }
            set { mdte_OriginalDateDue = value; OnPropertyChanged(new PropertyChangedEventArgs("OriginalDateDue")); }
        }

        /// <summary>
        /// PublicStatus, InternalStatus and ProjectStatusID are three separate fields, and none of
        /// their setters updates the others.
        /// </summary>
        [WC_DataStructure(true)]
        public string PublicStatus
        {
            get { return mstr_PublicStatus; }
            set { mstr_PublicStatus = value; OnPropertyChanged(new PropertyChangedEventArgs("PublicStatus")); }
        }

        [WC_DataStructure(true)]
        public int MainContactProfileID
        {
            get { return mint_MainContactProfileID; }
            set { mint_MainContactProfileID = value; OnPropertyChanged(new PropertyChangedEventArgs("MainContactProfileID")); }
        }

        [WC_DataStructure(true)]
        public string InternalStatus
        {
            get { return mstr_InternalStatus; }
            set { mstr_InternalStatus = value; OnPropertyChanged(new PropertyChangedEventArgs("InternalStatus")); }
        }

        [WC_DataStructure(true)]
        public int ProjectStatusID
        {
            get { return mint_ProjectStatusID; }
            set { mint_ProjectStatusID = value; OnPropertyChanged(new PropertyChangedEventArgs("ProjectStatusID")); }
        }

        // ******************************************************************************
        // ' Private Members
        // ******************************************************************************

        private int mint_ProjectID = 0;
        private string mstr_ProjectType = "";
        private int mint_ProfileID = 0;
        private int mint_EventID = 0;
        private int mint_AssignedTo = 0;
        private int mint_SoldBy = 0;
        private string mstr_ProjectName = "";
        private string mstr_Descr = "";
        /// <summary>
        /// DateTime.Today is read when each instance's field initialisers run, giving the local
        /// date at midnight. An object built at 23:59 and one built two minutes later get defaults
        /// one day apart.
        /// </summary>
        private DateTime mdte_DateDue = DateTime.Today;
        private bool mbol_Started = false;
        private DateTime mdte_DateStarted = DateTime.Today;
        private bool mbol_Completed = false;
        private DateTime mdte_DateCompleted = DateTime.Today;
        private string mstr_NotesA = "";
        private string mstr_NotesB = "";
        private string mstr_NotesC = "";
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private string mstr_ChangedBy = "";
        private string mstr_Custom1 = "";
        private string mstr_Custom2 = "";
        private string mstr_Custom3 = "";
        private string mstr_Custom4 = "";
        private string mstr_Custom5 = "";
        private string mstr_Custom6 = "";
        private string mstr_Custom7 = "";
        private string mstr_Custom8 = "";
        private string mstr_Custom9 = "";
        private string mstr_Custom10 = "";
        private DateTime mdte_EstimatedStartDate = DateTime.Today;
        private DateTime mdte_OriginalDateDue = DateTime.Today;
        private string mstr_PublicStatus = "";
        private int mint_MainContactProfileID = 0;
        private string mstr_InternalStatus = "";
        /// <summary>
        /// Like the other id fields, ProjectStatusID starts at 0 until its setter is called.
        /// </summary>
        private int mint_ProjectStatusID = 0;

    }


    // ******************************************************************************
    //' WC_CategoryLog Business Logic
    // ******************************************************************************
    public class WC_CategoryLog : WC_DataStructureBase
    {

        /// <summary>
        /// Every property of WC_CategoryLog carries WC_DataStructure(true) and notifies after
        /// storing its value.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { mint_ID = value; OnPropertyChanged(new PropertyChangedEventArgs("ID")); }
        }
        [WC_DataStructure(true)]
        public int CategoryID
        {
            get { return mint_CategoryID; }
            set { mint_CategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("CategoryID")); }
        }
        /// <summary>
        /// CategoryID and SubCategoryID are stored separately, and nothing checks that the
        /// subcategory belongs to the category.
        /// </summary>
        [WC_DataStructure(true)]
        public int SubCategoryID
        {
            get { return mint_SubCategoryID; }
            set { mint_SubCategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryID")); }
        }
        /// <summary>
        /// DisplayDate defaults to the local date on which the instance was created.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DisplayDate
        {
            get { return mdte_DisplayDate; }
            set { mdte_DisplayDate = value; OnPropertyChanged(new PropertyChangedEventArgs("DisplayDate")); }
        }
        /// <summary>
        /// TotalListed accepts any int, including negative values, without a check.
        /// </summary>
        [WC_DataStructure(true)]
        public int TotalListed
        {
            get { return mint_TotalListed; }
            set { mint_TotalListed = value; OnPropertyChanged(new PropertyChangedEventArgs("TotalListed")); }
        }
        /// <summary>
        /// MembersOnly starts false, so a new record is not members-only until set.
        /// </summary>
        [WC_DataStructure(true)]
        public bool MembersOnly
        {
            get { return mbol_MembersOnly; }
            set { mbol_MembersOnly = value; OnPropertyChanged(new PropertyChangedEventArgs("MembersOnly")); }
        }
        [WC_DataStructure(true)]
        public string Source
        {
            get { return mstr_Source; }
            set { mstr_Source = value; OnPropertyChanged(new PropertyChangedEventArgs("Source")); }
        }

        // ******************************************************************************
        // ' Private Members
        // ******************************************************************************

        private int mint_ID = 0;
        private int mint_CategoryID = 0;
        private int mint_SubCategoryID = 0;
        /// <summary>
        /// The date field is read from DateTime.Today per instance, so every new record carries the
        /// current local date with no time part.
        /// </summary>
        private DateTime mdte_DisplayDate = DateTime.Today;
        private int mint_TotalListed = 0;
        private bool mbol_MembersOnly = false;
        private string mstr_Source = "";
    }


    // ******************************************************************************
    //' WC_DirectorySearches Business Logic
    // ******************************************************************************
    public class WC_DirectorySearches : WC_DataStructureBase
    {

        /// <summary>
        /// Every property of WC_DirectorySearches carries WC_DataStructure(true) and follows the
        /// same store-then-notify setter.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { mint_ID = value; OnPropertyChanged(new PropertyChangedEventArgs("ID")); }
        }
        /// <summary>
        /// SearchGroupID and SearchGroupGUID are independent fields. Setting one leaves the other
        /// at its default, 0 or "".
        /// </summary>
        [WC_DataStructure(true)]
        public int SearchGroupID
        {
            get { return mint_SearchGroupID; }
            set { mint_SearchGroupID = value; OnPropertyChanged(new PropertyChangedEventArgs("SearchGroupID")); }
        }
        [WC_DataStructure(true)]
        public string SearchedFor
        {
            get { return mstr_SearchedFor; }
            set { mstr_SearchedFor = value; OnPropertyChanged(new PropertyChangedEventArgs("SearchedFor")); }
        }
        /// <summary>
        /// Result is free text stored as given, alongside the SearchedFor string it accompanies.
        /// </summary>
        [WC_DataStructure(true)]
        public string Result
        {
            get { return mstr_Result; }
            set { mstr_Result = value; OnPropertyChanged(new PropertyChangedEventArgs("Result")); }
        }
        [WC_DataStructure(true)]
        public int CategoryID
        {
            get { return mint_CategoryID; }
            set { mint_CategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("CategoryID")); }
        }
        [WC_DataStructure(true)]
        public int SubCategoryID
        {
            get { return mint_SubCategoryID; }
            set { mint_SubCategoryID = value; OnPropertyChanged(new PropertyChangedEventArgs("SubCategoryID")); }
        }
        [WC_DataStructure(true)]
        public DateTime SearchDate
        {
            get { return mdte_SearchDate; }
            set { mdte_SearchDate = value; OnPropertyChanged(new PropertyChangedEventArgs("SearchDate")); }
        }
        [WC_DataStructure(true)]
        public bool MembersOnly
        {
            get { return mbol_MembersOnly; }
            set { mbol_MembersOnly = value; OnPropertyChanged(new PropertyChangedEventArgs("MembersOnly")); }
        }
        [WC_DataStructure(true)]
        public string Source
        {
            get { return mstr_Source; }
            set { mstr_Source = value; OnPropertyChanged(new PropertyChangedEventArgs("Source")); }
        }
        /// <summary>
        /// IPAddress is kept as a plain string with no parsing or format check, so any text is
        /// accepted.
        /// </summary>
        [WC_DataStructure(true)]
        public string IPAddress
        {
            get { return mstr_IPAddress; }
            set { mstr_IPAddress = value; OnPropertyChanged(new PropertyChangedEventArgs("IPAddress")); }
        }
        /// <summary>
        /// ReferringURL is stored as raw text and is not validated as a URI.
        /// </summary>
        [WC_DataStructure(true)]
        public string ReferringURL
        {
            get { return mstr_ReferringURL; }
            set { mstr_ReferringURL = value; OnPropertyChanged(new PropertyChangedEventArgs("ReferringURL")); }
        }
        /// <summary>
        /// EntityID and ListingID start at 0 and are not checked against each other.
        /// </summary>
        [WC_DataStructure(true)]
        public int EntityID
        {
            get { return mint_EntityID; }
            set { mint_EntityID = value; OnPropertyChanged(new PropertyChangedEventArgs("EntityID")); }
        }
        [WC_DataStructure(true)]
        public int ListingID
        {
            get { return mint_ListingID; }
            set { mint_ListingID = value; OnPropertyChanged(new PropertyChangedEventArgs("ListingID")); }
        }
        [WC_DataStructure(true)]
        public string SearchGroupGUID
        {
            get { return mstr_SearchGroupGUID; }
            set { mstr_SearchGroupGUID = value; OnPropertyChanged(new PropertyChangedEventArgs("SearchGroupGUID")); }
        }

        // ******************************************************************************
        // ' Private Members
        // ******************************************************************************

        private int mint_ID = 0;
        private int mint_SearchGroupID = 0;
        private string mstr_SearchedFor = "";
        private string mstr_Result = "";
        private int mint_CategoryID = 0;
        private int mint_SubCategoryID = 0;
        /// <summary>
        /// SearchDate starts at the local date of construction unless a setter overwrites it.
        /// </summary>
        private DateTime mdte_SearchDate = DateTime.Today;
        private bool mbol_MembersOnly = false;
        private string mstr_Source = "";
        private string mstr_IPAddress = "";
        private string mstr_ReferringURL = "";
        private int mint_EntityID = 0;
        private int mint_ListingID = 0;
        private string mstr_SearchGroupGUID = "";
    }
}

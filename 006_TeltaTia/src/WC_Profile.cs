/*
 * Holds one profile record as backing fields behind properties, where each setter stores the value
 * and then calls the inherited OnPropertyChanged with that property's name as a literal string.
 * Most properties only pass values through, but some getters derive text or flags from others: ASF
 * fills a blank sort name from OrgName or from the trimmed last and first names and writes it back
 * to its field, four flags split the combinations of Member and OrgInd, AddressDisplay and the
 * members built on it assemble text from the address fields, and the Member_MemberSince_ members
 * break one date into parts. Apart from ASF, which keeps what it writes, derived getters recompute
 * from the current field values on every read, so properties can be set in any order. Setting a
 * source property reports only its own name, not the names of the properties that depend on it.
 * Every string field starts empty, every number and flag at zero or false, and every date at the
 * day the instance was created.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using Newtonsoft.Json;
using Microsoft.VisualBasic;

namespace TeltaTia {
    /// <summary>
    /// Derives from WC_DataStructureBase, which supplies the OnPropertyChanged every setter calls.
    /// The stored properties from ProfileId through EncryptedProfileID carry
    /// WC_DataStructure(true). The computed properties and every stored property after
    /// EncryptedProfileID lack it, so moving a property between those groups changes which ones
    /// carry the attribute.
    /// </summary>
    public class WC_Profile : WC_DataStructureBase {
        
        /// <summary>
        /// Backing value for ProfileId. It stays 0 until assigned, and ReportNameWithProfileID
        /// prints it unformatted, so an unassigned profile with ReportName "R" yields "R (0)".
        /// </summary>
        private int mint_ProfileId = 0;
        
        /// <summary>
        /// Backing flag for OrgInd. The ASF getter reads it, and when it is true OrgName becomes
        /// the fallback sort name. The four membership flags near the end also read it, and it
        /// separates the Org pair from the Ind pair.
        /// </summary>
        private bool mbol_OrgInd = false;
        
        /// <summary>
        /// Backing value for OrgName. The ASF getter copies it untrimmed into mstr_ASF when the
        /// stored sort name is blank and OrgInd is true.
        /// </summary>
        private string mstr_OrgName = "";
        
        /// <summary>
        /// FirstName and LastName must both be non-blank after trimming before the ASF getter will
        /// build a sort name from them. If either one is blank, ASF stays as stored.
        /// </summary>
        private string mstr_FirstName = "";
        
        private string mstr_LastName = "";
        
        /// <summary>
        /// Mi, Prefix, Suffix and Title are stored only; no derived property in this class reads
        /// them.
        /// </summary>
        private string mstr_Mi = "";
        
        private string mstr_Prefix = "";
        
        private string mstr_Suffix = "";
        
        private string mstr_Title = "";
        
        /// <summary>
        /// Address1 and Address2 become the first two lines of AddressDisplay when they are not
        /// blank after trimming.
        /// </summary>
        private string mstr_Address1 = "";
        
        private string mstr_Address2 = "";
        
        /// <summary>
        /// City and State share one AddressDisplay line as "City, State". AddressDisplay skips
        /// State when City is blank or when City would be the first text.
        /// </summary>
        private string mstr_City = "";
        
        private string mstr_State = "";
        
        /// <summary>
        /// AddressDisplay appends Zip after two spaces on the last line, or alone when nothing
        /// precedes it. ZipExt below is not part of that text.
        /// </summary>
        private string mstr_Zip = "";
        
        private string mstr_ZipExt = "";
        
        /// <summary>
        /// County and Country are stored only and do not appear in AddressDisplay.
        /// </summary>
        private string mstr_County = "";
        
        private string mstr_Country = "";
        
        /// <summary>
        /// WorkPhone, PhoneDefault, HomePhone, CellPhone, Ext and Fax are plain stored strings;
        /// nothing here chooses among them or formats them.
        /// </summary>
        private string mstr_WorkPhone = "";
        
        private string mstr_PhoneDefault = "";
        
        private string mstr_HomePhone = "";
        
        private string mstr_CellPhone = "";
        
        private string mstr_Ext = "";
        
        private string mstr_Fax = "";
        
        /// <summary>
        /// Backing value for Email. EmailHREF prefixes its trimmed form with the mailto: scheme.
        /// </summary>
        private string mstr_Email = "";
        
        private string mstr_Website = "";
        
        /// <summary>
        /// OrgMember, OrgNonMember, IndMember and IndNonMember combine Member with OrgInd.
        /// Prospect, Employee and Vendor below feed no derived property.
        /// </summary>
        private bool mbol_Member = false;
        
        private bool mbol_Prospect = false;
        
        private bool mbol_Employee = false;
        
        private bool mbol_Vendor = false;
        
        /// <summary>
        /// ReportName heads both ReportNameWithProfileID strings; if it is null, C# concatenation
        /// treats it as empty text.
        /// </summary>
        private string mstr_ReportName = "";
        
        /// <summary>
        /// Backing value for ASF. Unlike the other fields, a getter can write it. Reading ASF fills
        /// it from OrgName or the name fields when it is blank, and rewrites it when it matches the
        /// unspaced "LastName,FirstName" form.
        /// </summary>
        private string mstr_ASF = "";
        
        /// <summary>
        /// Full-time and part-time counts are doubles, so fractional values such as 2.5 are kept as
        /// given.
        /// </summary>
        private double mdbl_EmployeesFT = 0;
        
        private double mdbl_EmployeesPT = 0;
        
        private string mstr_NAICSCode = "";
        
        private string mstr_SicCode = "";
        
        private string mstr_Referredby = "";
        
        private string mstr_SalFormal = "";
        
        private string mstr_SalInformal = "";
        
        private string mstr_SalMailLabel = "";
        
        private string mstr_Sal4 = "";
        
        private string mstr_Sal5 = "";
        
        private string mstr_Sal6 = "";
        
        private string mstr_Gender = "";
        
        private string mstr_SSN = "";
        
        private string mstr_TaxID = "";
        
        /// <summary>
        /// BirthDate, DateCreated and DateChanged all start at midnight of the day the object was
        /// built. An unset date cannot be told apart from a real value equal to that day.
        /// </summary>
        private System.DateTime mdte_BirthDate = System.DateTime.Today;
        
        private System.DateTime mdte_DateCreated = System.DateTime.Today;
        
        /// <summary>
        /// Nothing in this class updates DateChanged when other properties are set; only its own
        /// setter changes it.
        /// </summary>
        private System.DateTime mdte_DateChanged = System.DateTime.Today;
        
        /// <summary>
        /// UC1 through UC10 are ten numbered plain strings with no derived use in this class.
        /// </summary>
        private string mstr_UC1 = "";
        
        private string mstr_UC2 = "";
        
        private string mstr_UC3 = "";
        
        private string mstr_UC4 = "";
        
        private string mstr_UC5 = "";
        
        private string mstr_UC6 = "";
        
        private string mstr_UC7 = "";
        
        private string mstr_UC8 = "";
        
        private string mstr_UC9 = "";
        
        private string mstr_UC10 = "";
        
        private string mstr_UserName = "";
        
        private string mstr_Password = "";
        
        private string mstr_PreferedContact = "";
        
        /// <summary>
        /// Inactive and DateInactive are independent. DateInactive starts at the construction date
        /// even while Inactive is false, and setting one never touches the other.
        /// </summary>
        private bool mbol_Inactive = false;
        
        private System.DateTime mdte_DateInactive = System.DateTime.Today;
        
        private string mstr_CustStatus = "";
        
        /// <summary>
        /// SoldBy and AssignedTo hold integers that start at 0. The SoldByUserName and
        /// AssignedToUserName strings further down are stored separately, and this class does not
        /// keep them in step.
        /// </summary>
        private int mint_SoldBy = 0;
        
        private int mint_AssignedTo = 0;
        
        private bool mbol_BillManually = false;
        
        private string mstr_PreferredPaymentMethod = "";
        
        private string mstr_CreditRating = "";
        
        private string mstr_DBA = "";
        
        private bool mbol_NoEmail = false;
        
        private string mstr_ImageURL = "";
        
        private bool mbol_NoFax = false;
        
        /// <summary>
        /// This class stores InheritAddressFrom and InheritPhoneFrom but never reads them.
        /// AddressDisplay always uses this profile's own Address1 to Zip, whatever their values.
        /// </summary>
        private int mint_InheritAddressFrom = 0;
        
        private string mstr_PreferredEmailType = "";
        
        private int mint_InheritPhoneFrom = 0;
        
        /// <summary>
        /// Defaults to the construction date, like the other date fields.
        /// </summary>
        private System.DateTime mdte_NextContactDate = System.DateTime.Today;
        
        private int mint_FD_RotateOrder = 0;
        
        private int mint_Customers = 0;
        
        /// <summary>
        /// EncryptedProfileID is a separate string and is not computed from ProfileId here, so the
        /// two can disagree if only one is set.
        /// </summary>
        private string mstr_EncryptedProfileID = "";
        
        /// <summary>
        /// The primary related organization's name and ID are stored side by side, and nothing here
        /// enforces a link between them.
        /// </summary>
        private string mstr_PrimaryRelatedOrganizationReportName = "";
        
        private int mint_PrimaryRelatedOrganizationProfileID = 0;
        
        private string mstr_AssignedToUserName = "";
        
        private string mstr_SoldByUserName = "";
        
        /// <summary>
        /// AnnualDues is a double, so amounts are binary floating-point values rather than decimal.
        /// </summary>
        private double mdbl_AnnualDues = 0;
        
        /// <summary>
        /// The MC_ fields from here on repeat the profile's name, address, phone, e-mail and
        /// membership fields under a separate prefix, with their own profile ID. They are stored
        /// independently of the unprefixed fields, and setting one set never changes the other.
        /// </summary>
        private int mint_MC_ProfileID = 0;
        
        private string mstr_MC_ReportName = "";
        
        /// <summary>
        /// MC_ASF is a plain stored value; unlike mstr_ASF, no getter fills it in when it is blank.
        /// </summary>
        private string mstr_MC_ASF = "";
        
        private string mstr_MC_FirstName = "";
        
        private string mstr_MC_LastName = "";
        
        private string mstr_MC_MI = "";
        
        private string mstr_MC_Prefix = "";
        
        private string mstr_MC_Suffix = "";
        
        private string mstr_MC_Address1 = "";
        
        private string mstr_MC_Address2 = "";
        
        private string mstr_MC_City = "";
        
        private string mstr_MC_State = "";
        
        private string mstr_MC_Zip = "";
        
        private string mstr_MC_ZipExt = "";
        
        private string mstr_MC_County = "";
        
        private string mstr_MC_Country = "";
        
        /// <summary>
        /// MC_Title prefers this relation title over the personal title below whenever the relation
        /// title is not blank.
        /// </summary>
        private string mstr_MC_RelationTitle = "";
        
        private string mstr_MC_PersonalTitle = "";
        
        private string mstr_MC_WorkPhone = "";
        
        private string mstr_MC_HomePhone = "";
        
        private string mstr_MC_CellPhone = "";
        
        private string mstr_MC_Ext = "";
        
        private string mstr_MC_Fax = "";
        
        /// <summary>
        /// MC_EmailHREF builds a mailto: string from this value.
        /// </summary>
        private string mstr_MC_Email = "";
        
        private string mstr_MC_Website = "";
        
        private bool mbol_MC_Member = false;
        
        private bool mbol_MC_Prospect = false;
        
        private string mstr_MC_PhoneDefault = "";
        
        /// <summary>
        /// The mailing and billing address parts are kept apart from Address1 through ZipExt;
        /// AddressDisplay reads none of them.
        /// </summary>
        private string mstr_ProfileAddress_MailingAddress1 = "";
        
        private string mstr_ProfileAddress_MailingAddress2 = "";
        
        private string mstr_ProfileAddress_MailingCity = "";
        
        private string mstr_ProfileAddress_MailingState = "";
        
        private string mstr_ProfileAddress_MailingZip = "";
        
        private string mstr_ProfileAddress_MailingZipExt = "";
        
        private string mstr_ProfileAddress_BillingAddress1 = "";
        
        private string mstr_ProfileAddress_BillingAddress2 = "";
        
        private string mstr_ProfileAddress_BillingCity = "";
        
        private string mstr_ProfileAddress_BillingState = "";
        
        private string mstr_ProfileAddress_BillingZip = "";
        
        private string mstr_ProfileAddress_BillingZipExt = "";
        
        /// <summary>
        /// MemberSince starts at the construction date, so until a real value is set the
        /// Member_MemberSince_ parts report that date's year, month and day.
        /// </summary>
        private System.DateTime mdte_Member_MemberSince = System.DateTime.Today;
        
        private string mstr_Member_MemberSource = "";
        
        /// <summary>
        /// Last activity type and date are stored independently; the date also defaults to the
        /// construction date.
        /// </summary>
        private string mstr_MemberActivity_LastActivityType = "";
        
        private System.DateTime mdte_MemberActivity_LastActivityDate = System.DateTime.Today;
        
        /// <summary>
        /// Primary listing category, subcategory and description are plain stored strings.
        /// </summary>
        private string mstr_Listing_PrimaryListingCategory = "";
        
        private string mstr_Listing_PrimaryListingSubCategory = "";
        
        private string mstr_Listing_PrimaryListingDescr = "";
        
        /// <summary>
        /// Notes text with no length limit or processing in this class.
        /// </summary>
        private string mstr_ProfileNotes_Notes = "";
        
        /// <summary>
        /// Every settable property below follows this setter pattern: assign the backing field,
        /// then call OnPropertyChanged with the property name as a literal string. There is no
        /// equality check, so assigning 5 when the value is already 5 still calls
        /// OnPropertyChanged.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProfileId {
            get {
                return this.mint_ProfileId;
            }
            set {
                this.mint_ProfileId = value;
                // The literal must match the property name exactly; renaming the property without
                // editing this string leaves OnPropertyChanged reporting the old name. The field
                // is written first, so code that reads ProfileId during this call sees the new
                // value.
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileId"));
            }
        }
        
        /// <summary>
        /// Changing OrgInd reports only OrgInd. OrgMember, OrgNonMember, IndMember, IndNonMember
        /// and ASF can change with it, but no name is passed for them.
        /// </summary>
        [WC_DataStructure(true)]
        public bool OrgInd {
            get {
                return this.mbol_OrgInd;
            }
            set {
                this.mbol_OrgInd = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("OrgInd"));
            }
        }
        
        /// <summary>
        /// When mstr_ASF is blank and OrgInd is true, the next read of ASF copies this value in
        /// untrimmed. Once that copy is non-blank, later changes to OrgName no longer reach ASF,
        /// because the getter only fills a blank value.
        /// </summary>
        [WC_DataStructure(true)]
        public string OrgName {
            get {
                return this.mstr_OrgName;
            }
            set {
                this.mstr_OrgName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("OrgName"));
            }
        }
        
        /// <summary>
        /// Once ASF has been filled as "Last, First", changing FirstName or LastName does not
        /// update it. The getter only rewrites a non-blank value that matches the unspaced form of
        /// the current names. A null FirstName makes reading ASF throw, unless the stored sort name
        /// is blank and OrgInd is true, because Trim is called on it.
        /// </summary>
        [WC_DataStructure(true)]
        public string FirstName {
            get {
                return this.mstr_FirstName;
            }
            set {
                this.mstr_FirstName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("FirstName"));
            }
        }
        
        /// <summary>
        /// ASF reads LastName under the same null rule as FirstName. Because the blank branch uses
        /// the non-short-circuit &amp;, both names are trimmed even when the first test already
        /// fails.
        /// </summary>
        [WC_DataStructure(true)]
        public string LastName {
            get {
                return this.mstr_LastName;
            }
            set {
                this.mstr_LastName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("LastName"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Mi {
            get {
                return this.mstr_Mi;
            }
            set {
                this.mstr_Mi = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Mi"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Prefix {
            get {
                return this.mstr_Prefix;
            }
            set {
                this.mstr_Prefix = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Prefix"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Suffix {
            get {
                return this.mstr_Suffix;
            }
            set {
                this.mstr_Suffix = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Suffix"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Title {
            get {
                return this.mstr_Title;
            }
            set {
                this.mstr_Title = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Title"));
            }
        }
        
        /// <summary>
        /// AddressDisplay always calls Trim on Address1, Address2, City and Zip. Any of them set to
        /// null makes that getter, and the properties built on it, throw a NullReferenceException.
        /// </summary>
        [WC_DataStructure(true)]
        public string Address1 {
            get {
                return this.mstr_Address1;
            }
            set {
                this.mstr_Address1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Address1"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Address2 {
            get {
                return this.mstr_Address2;
            }
            set {
                this.mstr_Address2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Address2"));
            }
        }
        
        [WC_DataStructure(true)]
        public string City {
            get {
                return this.mstr_City;
            }
            set {
                this.mstr_City = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("City"));
            }
        }
        
        /// <summary>
        /// AddressDisplay trims State only when City is non-blank and some text already precedes
        /// it. In every other case AddressDisplay ignores its value, even null.
        /// </summary>
        [WC_DataStructure(true)]
        public string State {
            get {
                return this.mstr_State;
            }
            set {
                this.mstr_State = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("State"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Zip {
            get {
                return this.mstr_Zip;
            }
            set {
                this.mstr_Zip = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Zip"));
            }
        }
        
        /// <summary>
        /// Stored only; AddressDisplay appends Zip without this extension.
        /// </summary>
        [WC_DataStructure(true)]
        public string ZipExt {
            get {
                return this.mstr_ZipExt;
            }
            set {
                this.mstr_ZipExt = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ZipExt"));
            }
        }
        
        [WC_DataStructure(true)]
        public string County {
            get {
                return this.mstr_County;
            }
            set {
                this.mstr_County = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("County"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Country {
            get {
                return this.mstr_Country;
            }
            set {
                this.mstr_Country = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Country"));
            }
        }
        
        [WC_DataStructure(true)]
        public string WorkPhone {
            get {
                return this.mstr_WorkPhone;
            }
            set {
                this.mstr_WorkPhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("WorkPhone"));
            }
        }
        
        [WC_DataStructure(true)]
        public string PhoneDefault {
            get {
                return this.mstr_PhoneDefault;
            }
            set {
                this.mstr_PhoneDefault = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PhoneDefault"));
            }
        }
        
        [WC_DataStructure(true)]
        public string HomePhone {
            get {
                return this.mstr_HomePhone;
            }
            set {
                this.mstr_HomePhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("HomePhone"));
            }
        }
        
        [WC_DataStructure(true)]
        public string CellPhone {
            get {
                return this.mstr_CellPhone;
            }
            set {
                this.mstr_CellPhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("CellPhone"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Ext {
            get {
                return this.mstr_Ext;
            }
            set {
                this.mstr_Ext = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Ext"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Fax {
            get {
                return this.mstr_Fax;
            }
            set {
                this.mstr_Fax = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Fax"));
            }
        }
        
        /// <summary>
        /// EmailHREF always trims this value, so a null Email makes EmailHREF throw.
        /// </summary>
        [WC_DataStructure(true)]
        public string Email {
            get {
                return this.mstr_Email;
            }
            set {
                this.mstr_Email = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Email"));
            }
        }
        
        /// <summary>
        /// Read-only and without the WC_DataStructure attribute. Leading and trailing spaces are
        /// dropped but nothing else is checked: an Email of " x " gives "mailto:x", and an empty
        /// Email gives just "mailto:".
        /// </summary>
        public string EmailHREF {
            get {
                return ("mailto:" 
                            + (Email).Trim());
            }
        }
        
        [WC_DataStructure(true)]
        public string Website {
            get {
                return this.mstr_Website;
            }
            set {
                this.mstr_Website = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Website"));
            }
        }
        
        /// <summary>
        /// Setting Member reports only Member, although the four combined flags near the end of the
        /// class change with it.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Member {
            get {
                return this.mbol_Member;
            }
            set {
                this.mbol_Member = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Member"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool Prospect {
            get {
                return this.mbol_Prospect;
            }
            set {
                this.mbol_Prospect = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Prospect"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool Employee {
            get {
                return this.mbol_Employee;
            }
            set {
                this.mbol_Employee = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Employee"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool Vendor {
            get {
                return this.mbol_Vendor;
            }
            set {
                this.mbol_Vendor = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Vendor"));
            }
        }
        
        /// <summary>
        /// Changing ReportName does not report ReportNameWithProfileID or
        /// ReportNameWithProfileIDAndAddressDisplay, which are recomputed on each read.
        /// </summary>
        [WC_DataStructure(true)]
        public string ReportName {
            get {
                return this.mstr_ReportName;
            }
            set {
                this.mstr_ReportName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReportName"));
            }
        }
        
        /// <summary>
        /// The getter can modify mstr_ASF as a side effect without calling OnPropertyChanged.
        /// Listeners are only told of a change to this property when the setter is used.
        /// </summary>
        [WC_DataStructure(true)]
        public string ASF {
            get {
                // if empty take from LastName-FirstName or OrgName
                if (string.IsNullOrEmpty(this.mstr_ASF.Trim())) {
                    // Organization profiles take OrgName even when it is blank. In that case
                    // mstr_ASF stays blank and the fallback runs again on the next read.
                    if (OrgInd) {
                        mstr_ASF = OrgName;
                    }
                    else if ((string.IsNullOrEmpty(LastName.Trim()) == false 
                                & string.IsNullOrEmpty(FirstName.Trim()) == false)) {
                        // Non-organization profiles get "LastName, FirstName", with a comma and
                        // one space, built from trimmed parts: LastName " Last " and FirstName
                        // "First" give "Last, First". If either name is blank, nothing is written
                        // and the blank stored value is returned.
                        mstr_ASF = (LastName.Trim() + (", " + FirstName.Trim()));
                    }
                }
                else {
                    // there is value in mstr_ASF
                    // does the ASF equal LastName and FirstName
                    if ((mstr_ASF.Trim() == (LastName.Trim() + ("," + FirstName.Trim()))) 
                                == true) {
                        // Normalizes the unspaced form: a stored "Last,First" that equals the
                        // current trimmed names becomes "Last, First". Any other non-blank value,
                        // including "Last, First" itself or a name with different spacing, is
                        // returned unchanged.
                        mstr_ASF = (LastName.Trim() + (", " + FirstName.Trim()));
                    }
                }
                // Returns the field untrimmed, so a stored value with surrounding spaces keeps
                // them; the blank test above trims only for the check.
                return mstr_ASF;
            }
            // Assigning an empty or whitespace string re-enables the fallback, so the next read
            // rebuilds the sort name from the current OrgName or names.
            set {
                this.mstr_ASF = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ASF"));
            }
        }
        
        /// <summary>
        /// No range check is made, so negative or fractional counts are accepted as given.
        /// </summary>
        [WC_DataStructure(true)]
        public double EmployeesFT {
            get {
                return this.mdbl_EmployeesFT;
            }
            set {
                this.mdbl_EmployeesFT = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EmployeesFT"));
            }
        }
        
        [WC_DataStructure(true)]
        public double EmployeesPT {
            get {
                return this.mdbl_EmployeesPT;
            }
            set {
                this.mdbl_EmployeesPT = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EmployeesPT"));
            }
        }
        
        [WC_DataStructure(true)]
        public string NAICSCode {
            get {
                return this.mstr_NAICSCode;
            }
            set {
                this.mstr_NAICSCode = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("NAICSCode"));
            }
        }
        
        [WC_DataStructure(true)]
        public string SicCode {
            get {
                return this.mstr_SicCode;
            }
            set {
                this.mstr_SicCode = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SicCode"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Referredby {
            get {
                return this.mstr_Referredby;
            }
            set {
                this.mstr_Referredby = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Referredby"));
            }
        }
        
        [WC_DataStructure(true)]
        public string SalFormal {
            get {
                return this.mstr_SalFormal;
            }
            set {
                this.mstr_SalFormal = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SalFormal"));
            }
        }
        
        [WC_DataStructure(true)]
        public string SalInformal {
            get {
                return this.mstr_SalInformal;
            }
            set {
                this.mstr_SalInformal = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SalInformal"));
            }
        }
        
        [WC_DataStructure(true)]
        public string SalMailLabel {
            get {
                return this.mstr_SalMailLabel;
            }
            set {
                this.mstr_SalMailLabel = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SalMailLabel"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Sal4 {
            get {
                return this.mstr_Sal4;
            }
            set {
                this.mstr_Sal4 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Sal4"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Sal5 {
            get {
                return this.mstr_Sal5;
            }
            set {
                this.mstr_Sal5 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Sal5"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Sal6 {
            get {
                return this.mstr_Sal6;
            }
            set {
                this.mstr_Sal6 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Sal6"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Gender {
            get {
                return this.mstr_Gender;
            }
            set {
                this.mstr_Gender = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Gender"));
            }
        }
        
        [WC_DataStructure(true)]
        public string SSN {
            get {
                return this.mstr_SSN;
            }
            set {
                this.mstr_SSN = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SSN"));
            }
        }
        
        [WC_DataStructure(true)]
        public string TaxID {
            get {
                return this.mstr_TaxID;
            }
            set {
                this.mstr_TaxID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("TaxID"));
            }
        }
        
        [WC_DataStructure(true)]
        public DateTime BirthDate {
            get {
                return this.mdte_BirthDate;
            }
            set {
                this.mdte_BirthDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("BirthDate"));
            }
        }
        
        [WC_DataStructure(true)]
        public DateTime DateCreated {
            get {
                return this.mdte_DateCreated;
            }
            set {
                this.mdte_DateCreated = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }
        
        [WC_DataStructure(true)]
        public DateTime DateChanged {
            get {
                return this.mdte_DateChanged;
            }
            set {
                this.mdte_DateChanged = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC1 {
            get {
                return this.mstr_UC1;
            }
            set {
                this.mstr_UC1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC1"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC2 {
            get {
                return this.mstr_UC2;
            }
            set {
                this.mstr_UC2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC2"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC3 {
            get {
                return this.mstr_UC3;
            }
            set {
                this.mstr_UC3 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC3"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC4 {
            get {
                return this.mstr_UC4;
            }
            set {
                this.mstr_UC4 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC4"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC5 {
            get {
                return this.mstr_UC5;
            }
            set {
                this.mstr_UC5 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC5"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC6 {
            get {
                return this.mstr_UC6;
            }
            set {
                this.mstr_UC6 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC6"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC7 {
            get {
                return this.mstr_UC7;
            }
            set {
                this.mstr_UC7 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC7"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC8 {
            get {
                return this.mstr_UC8;
            }
            set {
                this.mstr_UC8 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC8"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC9 {
            get {
                return this.mstr_UC9;
            }
            set {
                this.mstr_UC9 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC9"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UC10 {
            get {
                return this.mstr_UC10;
            }
            set {
                this.mstr_UC10 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UC10"));
            }
        }
        
        [WC_DataStructure(true)]
        public string UserName {
            get {
                return this.mstr_UserName;
            }
            set {
                this.mstr_UserName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("UserName"));
            }
        }
        
        [WC_DataStructure(true)]
        public string Password {
            get {
                return this.mstr_Password;
            }
            set {
                this.mstr_Password = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Password"));
            }
        }
        
        [WC_DataStructure(true)]
        public string PreferedContact {
            get {
                return this.mstr_PreferedContact;
            }
            set {
                this.mstr_PreferedContact = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PreferedContact"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool Inactive {
            get {
                return this.mbol_Inactive;
            }
            set {
                this.mbol_Inactive = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Inactive"));
            }
        }
        
        [WC_DataStructure(true)]
        public DateTime DateInactive {
            get {
                return this.mdte_DateInactive;
            }
            set {
                this.mdte_DateInactive = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DateInactive"));
            }
        }
        
        [WC_DataStructure(true)]
        public string CustStatus {
            get {
                return this.mstr_CustStatus;
            }
            set {
                this.mstr_CustStatus = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("CustStatus"));
            }
        }
        
        /// <summary>
        /// Setting SoldBy leaves SoldByUserName as it was, and each reports only its own name.
        /// </summary>
        [WC_DataStructure(true)]
        public int SoldBy {
            get {
                return this.mint_SoldBy;
            }
            set {
                this.mint_SoldBy = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SoldBy"));
            }
        }
        
        /// <summary>
        /// Setting AssignedTo leaves AssignedToUserName unchanged, and setting the user name leaves
        /// this integer unchanged.
        /// </summary>
        [WC_DataStructure(true)]
        public int AssignedTo {
            get {
                return this.mint_AssignedTo;
            }
            set {
                this.mint_AssignedTo = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AssignedTo"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool BillManually {
            get {
                return this.mbol_BillManually;
            }
            set {
                this.mbol_BillManually = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("BillManually"));
            }
        }
        
        [WC_DataStructure(true)]
        public string PreferredPaymentMethod {
            get {
                return this.mstr_PreferredPaymentMethod;
            }
            set {
                this.mstr_PreferredPaymentMethod = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PreferredPaymentMethod"));
            }
        }
        
        [WC_DataStructure(true)]
        public string CreditRating {
            get {
                return this.mstr_CreditRating;
            }
            set {
                this.mstr_CreditRating = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("CreditRating"));
            }
        }
        
        [WC_DataStructure(true)]
        public string DBA {
            get {
                return this.mstr_DBA;
            }
            set {
                this.mstr_DBA = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("DBA"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool NoEmail {
            get {
                return this.mbol_NoEmail;
            }
            set {
                this.mbol_NoEmail = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("NoEmail"));
            }
        }
        
        [WC_DataStructure(true)]
        public string ImageURL {
            get {
                return this.mstr_ImageURL;
            }
            set {
                this.mstr_ImageURL = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ImageURL"));
            }
        }
        
        [WC_DataStructure(true)]
        public bool NoFax {
            get {
                return this.mbol_NoFax;
            }
            set {
                this.mbol_NoFax = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("NoFax"));
            }
        }
        
        [WC_DataStructure(true)]
        public int InheritAddressFrom {
            get {
                return this.mint_InheritAddressFrom;
            }
            set {
                this.mint_InheritAddressFrom = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("InheritAddressFrom"));
            }
        }
        
        [WC_DataStructure(true)]
        public string PreferredEmailType {
            get {
                return this.mstr_PreferredEmailType;
            }
            set {
                this.mstr_PreferredEmailType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PreferredEmailType"));
            }
        }
        
        [WC_DataStructure(true)]
        public int InheritPhoneFrom {
            get {
                return this.mint_InheritPhoneFrom;
            }
            set {
                this.mint_InheritPhoneFrom = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("InheritPhoneFrom"));
            }
        }
        
        [WC_DataStructure(true)]
        public DateTime NextContactDate {
            get {
                return this.mdte_NextContactDate;
            }
            set {
                this.mdte_NextContactDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("NextContactDate"));
            }
        }
        
        [WC_DataStructure(true)]
        public int FD_RotateOrder {
            get {
                return this.mint_FD_RotateOrder;
            }
            set {
                this.mint_FD_RotateOrder = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("FD_RotateOrder"));
            }
        }
        
        [WC_DataStructure(true)]
        public int Customers {
            get {
                return this.mint_Customers;
            }
            set {
                this.mint_Customers = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Customers"));
            }
        }
        
        /// <summary>
        /// The last property that carries the WC_DataStructure(true) marker. Every stored property
        /// below it keeps the same setter pattern but omits the attribute.
        /// </summary>
        [WC_DataStructure(true)]
        public string EncryptedProfileID {
            get {
                return this.mstr_EncryptedProfileID;
            }
            set {
                this.mstr_EncryptedProfileID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("EncryptedProfileID"));
            }
        }
        
        /// <summary>
        /// Stored and reported through OnPropertyChanged like the marked properties, but without
        /// the attribute.
        /// </summary>
        public string PrimaryRelatedOrganizationReportName {
            get {
                return this.mstr_PrimaryRelatedOrganizationReportName;
            }
            set {
                this.mstr_PrimaryRelatedOrganizationReportName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PrimaryRelatedOrganizationReportName"));
            }
        }
        
        public int PrimaryRelatedOrganizationProfileID {
            get {
                return this.mint_PrimaryRelatedOrganizationProfileID;
            }
            set {
                this.mint_PrimaryRelatedOrganizationProfileID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("PrimaryRelatedOrganizationProfileID"));
            }
        }
        
        /// <summary>
        /// A string kept separate from AssignedTo; nothing in this class derives one from the
        /// other.
        /// </summary>
        public string AssignedToUserName {
            get {
                return this.mstr_AssignedToUserName;
            }
            set {
                this.mstr_AssignedToUserName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AssignedToUserName"));
            }
        }
        
        public string SoldByUserName {
            get {
                return this.mstr_SoldByUserName;
            }
            set {
                this.mstr_SoldByUserName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("SoldByUserName"));
            }
        }
        
        public double AnnualDues {
            get {
                return this.mdbl_AnnualDues;
            }
            set {
                this.mdbl_AnnualDues = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("AnnualDues"));
            }
        }
        
        /// <summary>
        /// A separate integer from ProfileId; none of the MC_ computed properties read it.
        /// </summary>
        public int MC_ProfileID {
            get {
                return this.mint_MC_ProfileID;
            }
            set {
                this.mint_MC_ProfileID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_ProfileID"));
            }
        }
        
        public string MC_ReportName {
            get {
                return this.mstr_MC_ReportName;
            }
            set {
                this.mstr_MC_ReportName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_ReportName"));
            }
        }
        
        /// <summary>
        /// Returned exactly as stored, without the fallback or comma normalization that ASF
        /// applies.
        /// </summary>
        public string MC_ASF {
            get {
                return this.mstr_MC_ASF;
            }
            set {
                this.mstr_MC_ASF = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_ASF"));
            }
        }
        
        public string MC_FirstName {
            get {
                return this.mstr_MC_FirstName;
            }
            set {
                this.mstr_MC_FirstName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_FirstName"));
            }
        }
        
        public string MC_LastName {
            get {
                return this.mstr_MC_LastName;
            }
            set {
                this.mstr_MC_LastName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_LastName"));
            }
        }
        
        public string MC_MI {
            get {
                return this.mstr_MC_MI;
            }
            set {
                this.mstr_MC_MI = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_MI"));
            }
        }
        
        public string MC_Prefix {
            get {
                return this.mstr_MC_Prefix;
            }
            set {
                this.mstr_MC_Prefix = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Prefix"));
            }
        }
        
        public string MC_Suffix {
            get {
                return this.mstr_MC_Suffix;
            }
            set {
                this.mstr_MC_Suffix = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Suffix"));
            }
        }
        
        public string MC_Address1 {
            get {
                return this.mstr_MC_Address1;
            }
            set {
                this.mstr_MC_Address1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Address1"));
            }
        }
        
        public string MC_Address2 {
            get {
                return this.mstr_MC_Address2;
            }
            set {
                this.mstr_MC_Address2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Address2"));
            }
        }
        
        public string MC_City {
            get {
                return this.mstr_MC_City;
            }
            set {
                this.mstr_MC_City = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_City"));
            }
        }
        
        public string MC_State {
            get {
                return this.mstr_MC_State;
            }
            set {
                this.mstr_MC_State = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_State"));
            }
        }
        
        public string MC_Zip {
            get {
                return this.mstr_MC_Zip;
            }
            set {
                this.mstr_MC_Zip = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Zip"));
            }
        }
        
        public string MC_ZipExt {
            get {
                return this.mstr_MC_ZipExt;
            }
            set {
                this.mstr_MC_ZipExt = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_ZipExt"));
            }
        }
        
        public string MC_County {
            get {
                return this.mstr_MC_County;
            }
            set {
                this.mstr_MC_County = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_County"));
            }
        }
        
        public string MC_Country {
            get {
                return this.mstr_MC_Country;
            }
            set {
                this.mstr_MC_Country = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Country"));
            }
        }
        
        public string MC_RelationTitle {
            get {
                return this.mstr_MC_RelationTitle;
            }
            set {
                this.mstr_MC_RelationTitle = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_RelationTitle"));
            }
        }
        
        public string MC_PersonalTitle {
            get {
                return this.mstr_MC_PersonalTitle;
            }
            set {
                this.mstr_MC_PersonalTitle = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_PersonalTitle"));
            }
        }
        
        /// <summary>
        /// Read-only and typed as object although it always returns a string, so callers must cast
        /// it to use string members. The relation title wins when it has any non-space character;
        /// otherwise the personal title is returned, possibly as an empty string.
        /// </summary>
        public object MC_Title {
            get {
                // Both titles are trimmed before use. A null MC_RelationTitle throws here, while
                // MC_PersonalTitle is only touched when the relation title is blank.
                if (string.IsNullOrEmpty(MC_RelationTitle.Trim()) == false) {
                    return MC_RelationTitle.Trim();
                }
                else {
                    // For example, MC_RelationTitle "  " and MC_PersonalTitle " T " give "T".
                    return MC_PersonalTitle.Trim();
                }
            }
        }
        
        public string MC_WorkPhone {
            get {
                return this.mstr_MC_WorkPhone;
            }
            set {
                this.mstr_MC_WorkPhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_WorkPhone"));
            }
        }
        
        public string MC_HomePhone {
            get {
                return this.mstr_MC_HomePhone;
            }
            set {
                this.mstr_MC_HomePhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_HomePhone"));
            }
        }
        
        public string MC_CellPhone {
            get {
                return this.mstr_MC_CellPhone;
            }
            set {
                this.mstr_MC_CellPhone = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_CellPhone"));
            }
        }
        
        public string MC_Ext {
            get {
                return this.mstr_MC_Ext;
            }
            set {
                this.mstr_MC_Ext = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Ext"));
            }
        }
        
        public string MC_Fax {
            get {
                return this.mstr_MC_Fax;
            }
            set {
                this.mstr_MC_Fax = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Fax"));
            }
        }
        
        public string MC_Email {
            get {
                return this.mstr_MC_Email;
            }
            set {
                this.mstr_MC_Email = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Email"));
            }
        }
        
        /// <summary>
        /// Built the same way as EmailHREF but from MC_Email. It does not fall back to Email when
        /// MC_Email is blank, so it gives just "mailto:".
        /// </summary>
        public string MC_EmailHREF {
            get {
                return ("mailto:" 
                            + (MC_Email).Trim());
            }
        }
        
        public string MC_Website {
            get {
                return this.mstr_MC_Website;
            }
            set {
                this.mstr_MC_Website = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Website"));
            }
        }
        
        /// <summary>
        /// MC_Member and MC_Prospect do not feed the four combined membership flags, which read
        /// only Member and OrgInd.
        /// </summary>
        public bool MC_Member {
            get {
                return this.mbol_MC_Member;
            }
            set {
                this.mbol_MC_Member = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Member"));
            }
        }
        
        public bool MC_Prospect {
            get {
                return this.mbol_MC_Prospect;
            }
            set {
                this.mbol_MC_Prospect = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_Prospect"));
            }
        }
        
        public string MC_PhoneDefault {
            get {
                return this.mstr_MC_PhoneDefault;
            }
            set {
                this.mstr_MC_PhoneDefault = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MC_PhoneDefault"));
            }
        }
        
        /// <summary>
        /// The mailing and billing properties below are independent of Address1 to ZipExt; setting
        /// them leaves AddressDisplay unchanged.
        /// </summary>
        public string ProfileAddress_MailingAddress1 {
            get {
                return this.mstr_ProfileAddress_MailingAddress1;
            }
            set {
                this.mstr_ProfileAddress_MailingAddress1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingAddress1"));
            }
        }
        
        public string ProfileAddress_MailingAddress2 {
            get {
                return this.mstr_ProfileAddress_MailingAddress2;
            }
            set {
                this.mstr_ProfileAddress_MailingAddress2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingAddress2"));
            }
        }
        
        public string ProfileAddress_MailingCity {
            get {
                return this.mstr_ProfileAddress_MailingCity;
            }
            set {
                this.mstr_ProfileAddress_MailingCity = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingCity"));
            }
        }
        
        public string ProfileAddress_MailingState {
            get {
                return this.mstr_ProfileAddress_MailingState;
            }
            set {
                this.mstr_ProfileAddress_MailingState = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingState"));
            }
        }
        
        public string ProfileAddress_MailingZip {
            get {
                return this.mstr_ProfileAddress_MailingZip;
            }
            set {
                this.mstr_ProfileAddress_MailingZip = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingZip"));
            }
        }
        
        public string ProfileAddress_MailingZipExt {
            get {
                return this.mstr_ProfileAddress_MailingZipExt;
            }
            set {
                this.mstr_ProfileAddress_MailingZipExt = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_MailingZipExt"));
            }
        }
        
        public string ProfileAddress_BillingAddress1 {
            get {
                return this.mstr_ProfileAddress_BillingAddress1;
            }
            set {
                this.mstr_ProfileAddress_BillingAddress1 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingAddress1"));
            }
        }
        
        public string ProfileAddress_BillingAddress2 {
            get {
                return this.mstr_ProfileAddress_BillingAddress2;
            }
            set {
                this.mstr_ProfileAddress_BillingAddress2 = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingAddress2"));
            }
        }
        
        public string ProfileAddress_BillingCity {
            get {
                return this.mstr_ProfileAddress_BillingCity;
            }
            set {
                this.mstr_ProfileAddress_BillingCity = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingCity"));
            }
        }
        
        public string ProfileAddress_BillingState {
            get {
                return this.mstr_ProfileAddress_BillingState;
            }
            set {
                this.mstr_ProfileAddress_BillingState = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingState"));
            }
        }
        
        public string ProfileAddress_BillingZip {
            get {
                return this.mstr_ProfileAddress_BillingZip;
            }
            set {
                this.mstr_ProfileAddress_BillingZip = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingZip"));
            }
        }
        
        public string ProfileAddress_BillingZipExt {
            get {
                return this.mstr_ProfileAddress_BillingZipExt;
            }
            set {
                this.mstr_ProfileAddress_BillingZipExt = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileAddress_BillingZipExt"));
            }
        }
        
        /// <summary>
        /// Setting this reports only Member_MemberSince. The read-only parts that follow are
        /// recomputed from the field on each read but are never named in a notification.
        /// </summary>
        public DateTime Member_MemberSince {
            get {
                return this.mdte_Member_MemberSince;
            }
            set {
                this.mdte_Member_MemberSince = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Member_MemberSince"));
            }
        }
        
        /// <summary>
        /// Formats with the current culture's short date pattern, so the same date can print
        /// differently under different regional settings.
        /// </summary>
        public string Member_MemberSince_AsShortDate {
            get {
                return mdte_Member_MemberSince.ToShortDateString();
            }
        }
        
        /// <summary>
        /// Year, month (1 to 12) and day read straight from the stored date; with the default value
        /// they describe the construction date.
        /// </summary>
        public int Member_MemberSince_Year {
            get {
                return mdte_Member_MemberSince.Year;
            }
        }
        
        public int Member_MemberSince_Month {
            get {
                return mdte_Member_MemberSince.Month;
            }
        }
        
        /// <summary>
        /// DateAndTime.MonthName with false returns the full month name for the current culture;
        /// month 3 gives that culture's name for March.
        /// </summary>
        public string Member_MemberSince_MonthName {
            get {
                return DateAndTime.MonthName(mdte_Member_MemberSince.Month, false);
            }
        }
        
        /// <summary>
        /// Passing true asks MonthName for the abbreviated month name instead of the full one.
        /// </summary>
        public string Member_MemberSince_MonthNameAbbreviated {
            get {
                return DateAndTime.MonthName(mdte_Member_MemberSince.Month, true);
            }
        }
        
        public int Member_MemberSince_Day {
            get {
                return mdte_Member_MemberSince.Day;
            }
        }
        
        public string Member_MemberSource {
            get {
                return this.mstr_Member_MemberSource;
            }
            set {
                this.mstr_Member_MemberSource = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Member_MemberSource"));
            }
        }
        
        public string MemberActivity_LastActivityType {
            get {
                return this.mstr_MemberActivity_LastActivityType;
            }
            set {
                this.mstr_MemberActivity_LastActivityType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MemberActivity_LastActivityType"));
            }
        }
        
        public DateTime MemberActivity_LastActivityDate {
            get {
                return this.mdte_MemberActivity_LastActivityDate;
            }
            set {
                this.mdte_MemberActivity_LastActivityDate = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("MemberActivity_LastActivityDate"));
            }
        }
        
        public string Listing_PrimaryListingCategory {
            get {
                return this.mstr_Listing_PrimaryListingCategory;
            }
            set {
                this.mstr_Listing_PrimaryListingCategory = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Listing_PrimaryListingCategory"));
            }
        }
        
        public string Listing_PrimaryListingSubCategory {
            get {
                return this.mstr_Listing_PrimaryListingSubCategory;
            }
            set {
                this.mstr_Listing_PrimaryListingSubCategory = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Listing_PrimaryListingSubCategory"));
            }
        }
        
        public string Listing_PrimaryListingDescr {
            get {
                return this.mstr_Listing_PrimaryListingDescr;
            }
            set {
                this.mstr_Listing_PrimaryListingDescr = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Listing_PrimaryListingDescr"));
            }
        }
        
        public string ProfileNotes_Notes {
            get {
                return this.mstr_ProfileNotes_Notes;
            }
            set {
                this.mstr_ProfileNotes_Notes = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ProfileNotes_Notes"));
            }
        }
        
        /// <summary>
        /// OrgMember, OrgNonMember, IndMember and IndNonMember split the four combinations of
        /// Member and OrgInd, so exactly one is true for any profile. Member true with OrgInd true
        /// gives OrgMember, and Member false with OrgInd true gives OrgNonMember. The two OrgInd
        /// false cases give IndMember and IndNonMember.
        /// </summary>
        public bool OrgMember {
            get {
                // Returns the same value as Member && OrgInd, written as an if/else.
                if ((Member && OrgInd)) {
                    return true;
                }
                else {
                    return false;
                }
            }
        }
        
        /// <summary>
        /// True only when OrgInd is true and Member is false.
        /// </summary>
        public bool OrgNonMember {
            get {
                if (((Member == false) 
                            && OrgInd)) {
                    return true;
                }
                else {
                    return false;
                }
            }
        }
        
        /// <summary>
        /// True only when Member is true and OrgInd is false.
        /// </summary>
        public bool IndMember {
            get {
                if ((Member && (OrgInd == false))) {
                    return true;
                }
                else {
                    return false;
                }
            }
        }
        
        /// <summary>
        /// True only when both Member and OrgInd are false. A newly built instance is in this
        /// state, since both fields start false.
        /// </summary>
        public bool IndNonMember {
            get {
                if (((Member == false) 
                            && (OrgInd == false))) {
                    return true;
                }
                else {
                    return false;
                }
            }
        }
        
        /// <summary>
        /// Builds a multi-line address from Address1, Address2, City, State and Zip, each trimmed
        /// and skipped when blank, joining lines with CRLF. Traced with Address1 "A1", Address2
        /// blank, City "C", State "S" and Zip "Z": temp becomes "A1", then "A1\r\nC, S", then
        /// "A1\r\nC, S  Z". With every part blank the result is an empty string.
        /// </summary>
        public string AddressDisplay {
            get {
                // Accumulator. Each step checks whether it is still empty to decide between
                // starting the text and adding a separator first.
                string temp = "";
                // Address1 is the first text whenever it is present, so it never gets a leading
                // CRLF.
                if (string.IsNullOrEmpty(Address1.Trim()) == false) {
                    if (string.IsNullOrEmpty(temp.Trim())) {
                        temp = (temp + Address1.Trim());
                    }
                    else {
                        temp = (temp + ("\r\n" 
                                        + Address1.Trim()));
                    }
                }
                // Address2 starts a new line after Address1, or opens the text when Address1 is
                // blank.
                if (string.IsNullOrEmpty(Address2.Trim()) == false) {
                    if (string.IsNullOrEmpty(temp.Trim())) {
                        temp = (temp + Address2.Trim());
                    }
                    else {
                        temp = (temp + ("\r\n" 
                                        + Address2.Trim()));
                    }
                }
                // City either opens or extends the text; State is only considered in the branches
                // below.
                if (string.IsNullOrEmpty(City.Trim()) == false) {
                    // When City is the first text, State is dropped. City "C" with State "S" and
                    // both address lines blank gives just "C", and Zip "Z" then makes it "C  Z".
                    if (string.IsNullOrEmpty(temp.Trim())) {
                        temp = (temp + City.Trim());
                    }
                    else if (string.IsNullOrEmpty(State.Trim()) == false) {
                        temp = (temp + ("\r\n" 
                                        + (City.Trim() + (", " 
                                        + State.Trim()))));
                    }
                    else {
                        // With State blank, City stands alone on its new line, without a trailing
                        // comma.
                        temp = (temp + ("\r\n" 
                                        + City.Trim()));
                    }
                }
                // Zip never starts a line of its own when text precedes it. It joins the last
                // line, which is an address line when City is blank, giving for example "A1  Z".
                if (string.IsNullOrEmpty(Zip.Trim()) == false) {
                    if (string.IsNullOrEmpty(temp.Trim())) {
                        temp = (temp + Zip.Trim());
                    }
                    else {
                        // Two spaces separate the preceding text from the Zip.
                        temp = (temp + ("  " + Zip.Trim()));
                    }
                }
                // Returned without a trailing newline. When City is blank, State never appears,
                // even if it is set.
                return temp;
            }
        }
        
        /// <summary>
        /// The same text as AddressDisplay with every CRLF pair replaced by an HTML line break, so
        /// "A1\r\nC, S  Z" becomes "A1&lt;br /&gt;C, S  Z". A CRLF pair inside a field value is
        /// replaced too, since Replace works on the whole string.
        /// </summary>
        public string AddressDisplayHTML {
            get {
                return AddressDisplay.Replace("\r\n", "<br />");
            }
        }
        
        /// <summary>
        /// ReportName followed by a space and the ID in parentheses: ReportName "R" and ProfileId
        /// 42 give "R (42)". With an unassigned ProfileId the suffix reads "(0)".
        /// </summary>
        public string ReportNameWithProfileID {
            get {
                return (ReportName + (" (" 
                            + (ProfileId.ToString() + ")")));
            }
        }
        
        /// <summary>
        /// Adds a space and AddressDisplay after the closing parenthesis. The result spans several
        /// lines whenever the address does, and ends in a trailing space when the address is empty:
        /// "R (42) A1\r\nC, S  Z" or "R (42) ". It throws whenever AddressDisplay does.
        /// </summary>
        public string ReportNameWithProfileIDAndAddressDisplay {
            get {
                return (ReportName + (" (" 
                            + (ProfileId.ToString() + (") " + AddressDisplay))));
            }
        }
    }
}

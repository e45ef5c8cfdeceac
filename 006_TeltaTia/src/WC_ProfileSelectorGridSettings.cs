/*
 * Stores column settings for a profile grid as two parallel sets of 79 entries each: a bool show
 * flag and a display-name string for each column, each held in a private backing field and exposed
 * through a public property. Every setter writes its field and then calls the inherited
 * OnPropertyChanged with the property's own name, so listeners get one notification per
 * assignment, in the order the setters are called. A flag and its display name are linked only by
 * a shared name stem, such as ShowCity and CityFriendlyName. No code in the class reads one member
 * to decide another, and every property carries WC_DataStructure(true).
 */
using System.ComponentModel;
using TeltaTia;

namespace TeltaTia {
    /// <summary>
    /// Derives from WC_DataStructureBase, which supplies OnPropertyChanged. No constructor or field
    /// initializer is declared, so a new instance starts with every flag false and every display
    /// name null until something assigns them. Nothing in the class validates input, so any mix of
    /// flags and any string, including null or empty, is stored exactly as given.
    /// </summary>
    public class WC_ProfileSelectorGridSettings : WC_DataStructureBase {
        /// <summary>
        /// Backing fields for the show flags, one per column, declared in the same order as the
        /// string fields below and as the two runs of properties. This first field is spelled
        /// mbol_showProfileName with a lower-case s, while every other flag field starts with
        /// mbol_Show. A search for the ShowProfileName backing field has to use that exact
        /// spelling.
        /// </summary>
        private bool mbol_showProfileName;
        private bool mbol_ShowProfileID;
        private bool mbol_ShowOrgIndicator;
        private bool mbol_ShowMember;
        private bool mbol_ShowProfileStatus;
        private bool mbol_ShowAssignedTo;
        private bool mbol_ShowSoldBy;
        private bool mbol_ShowProspect;
        private bool mbol_ShowPrefix;
        private bool mbol_ShowFirstName;
        private bool mbol_ShowMI;
        private bool mbol_ShowLastName;
        private bool mbol_ShowSuffix;
        private bool mbol_ShowTitle;
        private bool mbol_ShowReportName;
        private bool mbol_ShowWorkPhone;
        private bool mbol_ShowHomeTollFreePhone;
        private bool mbol_ShowEmail;
        private bool mbol_ShowFax;
        private bool mbol_ShowAddress1;
        private bool mbol_ShowAddress2;
        private bool mbol_ShowCity;
        private bool mbol_ShowStateProv;
        private bool mbol_ShowZipPostalCode;
        private bool mbol_ShowWebsite;
        private bool mbol_ShowEmployeesFT;
        private bool mbol_ShowEmployeesPT;
        private bool mbol_ShowSalFormal;
        private bool mbol_ShowSalInformal;
        private bool mbol_ShowSalMailLabel;
        private bool mbol_ShowSal4;
        private bool mbol_ShowSal5;
        private bool mbol_ShowSal6;
        private bool mbol_ShowInactive;
        private bool mbol_ShowCustomers;
        private bool mbol_ShowMainProfileName;
        private bool mbol_ShowMainProfileWorkPhone;
        private bool mbol_ShowMainProfileHomePhone;
        private bool mbol_ShowMainProfileEmail;
        private bool mbol_ShowNextContactDate;
        private bool mbol_ShowMainProfilePrefix;
        private bool mbol_ShowMainProfileFirstName;
        private bool mbol_ShowMainProfileMI;
        private bool mbol_ShowMainProfileLastName;
        private bool mbol_ShowMainProfileSuffix;
        private bool mbol_ShowAnnualDues;
        private bool mbol_ShowMembershipLevel;
        private bool mbol_ShowMemberSince;
        private bool mbol_ShowMobilePhone;
        private bool mbol_ShowExt;
        private bool mbol_ShowUnits;
        private bool mbol_ShowProfileType;
        private bool mbol_ShowManagementCompany;
        private bool mbol_ShowOwner;
        private bool mbol_ShowRole;
        private bool mbol_ShowPrimaryCategory;
        private bool mbol_ShowListingLevel;
        private bool mbol_ShowDetailListingLevel;
        private bool mbol_ShowExternalID;
        private bool mbol_ShowGender;
        private bool mbol_ShowPreferredPaymentMethod;
        private bool mbol_ShowPreferredBillingMethod;
        private bool mbol_ShowRelatedOrganization;
        private bool mbol_ShowEditor;
        private bool mbol_ShowReceivesCommunication;
        private bool mbol_ShowNonDuesBillings;
        private bool mbol_ShowDuesDatePaid;
        private bool mbol_ShowDuesAnchorMonth;
        private bool mbol_ShowSumofAmountDue;
        private bool mbol_ShowLastEventAttended;
        private bool mbol_ShowLastEventSignedUpfor;
        private bool mbol_ShowEventsPast12Months;
        private bool mbol_ShowReferralsPast12Months;
        private bool mbol_ShowLastLoginDate;
        private bool mbol_ShowLastContactDate;
        private bool mbol_ShowLastContactType;
        private bool mbol_ShowContactsPast12Months;
        private bool mbol_ShowCounty;
        private bool mbol_ShowCountry;
        /// <summary>
        /// Backing fields for the display-name strings, declared in the same order as the flag
        /// fields. Position n in this block and position n in the flag block share a stem. For
        /// example, the tenth flag field is mbol_ShowFirstName and the tenth string field is
        /// mstr_FirstNameFriendlyName.
        /// </summary>
        private string mstr_ProfileNameFriendlyName;
        private string mstr_ProfileIDFriendlyName;
        private string mstr_OrgIndicatorFriendlyName;
        private string mstr_MemberFriendlyName;
        private string mstr_ProfileStatusFriendlyName;
        private string mstr_AssignedToFriendlyName;
        private string mstr_SoldByFriendlyName;
        private string mstr_ProspectFriendlyName;
        private string mstr_PrefixFriendlyName;
        private string mstr_FirstNameFriendlyName;
        private string mstr_MIFriendlyName;
        private string mstr_LastNameFriendlyName;
        private string mstr_SuffixFriendlyName;
        private string mstr_TitleFriendlyName;
        private string mstr_ReportNameFriendlyName;
        private string mstr_WorkPhoneFriendlyName;
        private string mstr_HomeTollFreePhoneFriendlyName;
        private string mstr_EmailFriendlyName;
        private string mstr_FaxFriendlyName;
        private string mstr_Address1FriendlyName;
        private string mstr_Address2FriendlyName;
        private string mstr_CityFriendlyName;
        private string mstr_StateProvFriendlyName;
        private string mstr_ZipPostalCodeFriendlyName;
        private string mstr_WebsiteFriendlyName;
        private string mstr_EmployeesFTFriendlyName;
        private string mstr_EmployeesPTFriendlyName;
        private string mstr_SalFormalFriendlyName;
        private string mstr_SalInformalFriendlyName;
        private string mstr_SalMailLabelFriendlyName;
        private string mstr_Sal4FriendlyName;
        private string mstr_Sal5FriendlyName;
        private string mstr_Sal6FriendlyName;
        private string mstr_InactiveFriendlyName;
        private string mstr_CustomersFriendlyName;
        private string mstr_MainProfileNameFriendlyName;
        private string mstr_MainProfileWorkPhoneFriendlyName;
        private string mstr_MainProfileHomePhoneFriendlyName;
        private string mstr_MainProfileEmailFriendlyName;
        private string mstr_NextContactDateFriendlyName;
        private string mstr_MainProfilePrefixFriendlyName;
        private string mstr_MainProfileFirstNameFriendlyName;
        private string mstr_MainProfileMIFriendlyName;
        private string mstr_MainProfileLastNameFriendlyName;
        private string mstr_MainProfileSuffixFriendlyName;
        private string mstr_AnnualDuesFriendlyName;
        private string mstr_MembershipLevelFriendlyName;
        private string mstr_MemberSinceFriendlyName;
        private string mstr_MobilePhoneFriendlyName;
        private string mstr_ExtFriendlyName;
        private string mstr_UnitsFriendlyName;
        private string mstr_ProfileTypeFriendlyName;
        private string mstr_ManagementCompanyFriendlyName;
        private string mstr_OwnerFriendlyName;
        private string mstr_RoleFriendlyName;
        private string mstr_PrimaryCategoryFriendlyName;
        private string mstr_ListingLevelFriendlyName;
        private string mstr_DetailListingLevelFriendlyName;
        private string mstr_ExternalIDFriendlyName;
        private string mstr_GenderFriendlyName;
        private string mstr_PreferredPaymentMethodFriendlyName;
        private string mstr_PreferredBillingMethodFriendlyName;
        private string mstr_RelatedOrganizationFriendlyName;
        private string mstr_EditorFriendlyName;
        private string mstr_ReceivesCommunicationFriendlyName;
        private string mstr_NonDuesBillingsFriendlyName;
        private string mstr_DuesDatePaidFriendlyName;
        private string mstr_DuesAnchorMonthFriendlyName;
        private string mstr_SumofAmountDueFriendlyName;
        private string mstr_LastEventAttendedFriendlyName;
        private string mstr_LastEventSignedUpforFriendlyName;
        private string mstr_EventsPast12MonthsFriendlyName;
        private string mstr_ReferralsPast12MonthsFriendlyName;
        private string mstr_LastLoginDateFriendlyName;
        private string mstr_LastContactDateFriendlyName;
        private string mstr_LastContactTypeFriendlyName;
        private string mstr_ContactsPast12MonthsFriendlyName;
        private string mstr_CountyFriendlyName;
        private string mstr_CountryFriendlyName;

        /// <summary>
        /// Every property below has the same shape: the attribute with the argument true, a getter
        /// that returns the backing field, and a setter that writes the field and then raises the
        /// change. A new column needs a flag field, a string field and both properties in this
        /// shape, so it is marked and notified like its neighbours.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowProfileName {
            // The getter returns the field with no computation and raises nothing, so only writes
            // are ever announced to listeners.
            get { return mbol_showProfileName; }
            // The setter does not compare old and new values. Assigning true to a flag that is
            // already true still raises a notification, so setting all 79 flags in a loop produces
            // 79 notifications however many values actually changed.
            set {
                // The field is written before the notification is raised, so a handler that reads
                // ShowProfileName during the event already sees the new value. Reversing these two
                // lines would hand handlers the old value.
                mbol_showProfileName = value;
                // The name passed here is a string literal and must match the property name
                // exactly. If the property is renamed and this literal is not, listeners that
                // match on PropertyName will stop recognising the change, and the compiler does
                // not check the string.
                OnPropertyChanged(new PropertyChangedEventArgs("ShowProfileName"));
            }
        }

        /// <summary>
        /// ShowProfileID and ProfileIDFriendlyName have separate backing fields and separate
        /// setters. Toggling this flag leaves the display name untouched, and assigning the display
        /// name does not set the flag, so code that adds a visible, named column must set both.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowProfileID {
            get { return mbol_ShowProfileID; }
            set {
                mbol_ShowProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowProfileID"));
            }
        }

        /// <summary>
        /// Like every flag here, ShowOrgIndicator starts false. An instance that has not been
        /// configured therefore reports every column as hidden.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowOrgIndicator {
            get { return mbol_ShowOrgIndicator; }
            set {
                mbol_ShowOrgIndicator = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowOrgIndicator"));
            }
        }

        /// <summary>
        /// Changes to this flag are announced only under the name ShowMember. A handler that waits
        /// for MemberFriendlyName will not see them, because a flag and its display name are never
        /// raised together.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMember {
            get { return mbol_ShowMember; }
            set {
                mbol_ShowMember = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMember"));
            }
        }

        /// <summary>
        /// ShowProfileStatus and ShowInactive, further down, are independent fields. Setting one
        /// never implies, sets or clears the other.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowProfileStatus {
            get { return mbol_ShowProfileStatus; }
            set {
                mbol_ShowProfileStatus = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowProfileStatus"));
            }
        }

        /// <summary>
        /// Assigning true and then false raises two ShowAssignedTo notifications in that order and
        /// leaves the field false. Handlers see both transitions, not just the final state.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowAssignedTo {
            get { return mbol_ShowAssignedTo; }
            set {
                mbol_ShowAssignedTo = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowAssignedTo"));
            }
        }

        /// <summary>
        /// The setter body differs from the others only in the field it writes and the literal it
        /// passes. Copying it for a new column means changing exactly those two things.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowSoldBy {
            get { return mbol_ShowSoldBy; }
            set {
                mbol_ShowSoldBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSoldBy"));
            }
        }

        /// <summary>
        /// ShowProspect and ShowCustomers are set independently. Both may be true or both false at
        /// the same time, since nothing here forces a choice between them.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowProspect {
            get { return mbol_ShowProspect; }
            set {
                mbol_ShowProspect = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowProspect"));
            }
        }

        /// <summary>
        /// Start of the name-part flags: ShowPrefix, ShowFirstName, ShowMI, ShowLastName and
        /// ShowSuffix. Each has its own field, so any subset can be on; for example, first and last
        /// name shown while prefix, MI and suffix stay false.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowPrefix {
            get { return mbol_ShowPrefix; }
            set {
                mbol_ShowPrefix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowPrefix"));
            }
        }

        /// <summary>
        /// ShowFirstName has a counterpart, ShowMainProfileFirstName, later in the class. They use
        /// distinct fields and notification names, so setting one has no effect on the other.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowFirstName {
            get { return mbol_ShowFirstName; }
            set {
                mbol_ShowFirstName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowFirstName"));
            }
        }

        /// <summary>
        /// The notification literal is the short form "ShowMI", identical to the property name. A
        /// listener that compares against any other spelling will never match it.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMI {
            get { return mbol_ShowMI; }
            set {
                mbol_ShowMI = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMI"));
            }
        }

        /// <summary>
        /// Because the field is assigned before OnPropertyChanged runs, an exception thrown out of
        /// that call surfaces at the assignment with mbol_ShowLastName already holding the new
        /// value.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowLastName {
            get { return mbol_ShowLastName; }
            set {
                mbol_ShowLastName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastName"));
            }
        }

        /// <summary>
        /// ShowSuffix, like every flag here, is a plain bool with no third state. Hidden and not
        /// yet configured cannot be told apart.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowSuffix {
            get { return mbol_ShowSuffix; }
            set {
                mbol_ShowSuffix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSuffix"));
            }
        }

        /// <summary>
        /// ShowTitle and ShowReportName sit after the name-part flags but do not depend on them.
        /// Turning every name part off leaves these two columns as they were.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowTitle {
            get { return mbol_ShowTitle; }
            set {
                mbol_ShowTitle = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowTitle"));
            }
        }

        /// <summary>
        /// The display name for this flag is ReportNameFriendlyName. The shared stem ReportName is
        /// the only link between the two members, so renaming one without the other breaks any
        /// pairing done by name.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowReportName {
            get { return mbol_ShowReportName; }
            set {
                mbol_ShowReportName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowReportName"));
            }
        }

        /// <summary>
        /// Phone flags begin with ShowWorkPhone and ShowHomeTollFreePhone. ShowMobilePhone and
        /// ShowExt are declared much later, so a search for every phone column has to look beyond
        /// this spot.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowWorkPhone {
            get { return mbol_ShowWorkPhone; }
            set {
                mbol_ShowWorkPhone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowWorkPhone"));
            }
        }

        /// <summary>
        /// The stem HomeTollFreePhone appears only here and in HomeTollFreePhoneFriendlyName. No
        /// other flag in the class contains TollFree.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowHomeTollFreePhone {
            get { return mbol_ShowHomeTollFreePhone; }
            set {
                mbol_ShowHomeTollFreePhone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowHomeTollFreePhone"));
            }
        }

        /// <summary>
        /// ShowEmail controls only its own column. ShowMainProfileEmail, further down, has its own
        /// field, notification name and display name.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowEmail {
            get { return mbol_ShowEmail; }
            set {
                mbol_ShowEmail = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowEmail"));
            }
        }

        /// <summary>
        /// Assigning ShowFax the value it already holds still raises ShowFax. A handler that does
        /// costly work on every notification runs it even when nothing changed.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowFax {
            get { return mbol_ShowFax; }
            set {
                mbol_ShowFax = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowFax"));
            }
        }

        /// <summary>
        /// Address flags run from ShowAddress1 through ShowZipPostalCode. ShowCounty and
        /// ShowCountry are declared at the very end of the flag properties rather than in this run.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowAddress1 {
            get { return mbol_ShowAddress1; }
            set {
                mbol_ShowAddress1 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowAddress1"));
            }
        }

        /// <summary>
        /// ShowAddress2 is independent of ShowAddress1, so the second line can be shown while the
        /// first is hidden.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowAddress2 {
            get { return mbol_ShowAddress2; }
            set {
                mbol_ShowAddress2 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowAddress2"));
            }
        }

        /// <summary>
        /// This setter writes mbol_ShowCity and raises ShowCity. An edit that changes one of these
        /// but not the other would announce a different property from the one that changed.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowCity {
            get { return mbol_ShowCity; }
            set {
                mbol_ShowCity = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowCity"));
            }
        }

        /// <summary>
        /// The stem StateProv is spelled the same in the field, the property, the literal and
        /// StateProvFriendlyName. Name-based pairing depends on all four matching.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowStateProv {
            get { return mbol_ShowStateProv; }
            set {
                mbol_ShowStateProv = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowStateProv"));
            }
        }

        /// <summary>
        /// ShowZipPostalCode is the last of the adjacent address flags. Its display name is
        /// ZipPostalCodeFriendlyName, at the same relative position among the string properties.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowZipPostalCode {
            get { return mbol_ShowZipPostalCode; }
            set {
                mbol_ShowZipPostalCode = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowZipPostalCode"));
            }
        }

        /// <summary>
        /// ShowWebsite keeps the write-then-notify order, so a handler that reads it inside the
        /// event gets the value just assigned.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowWebsite {
            get { return mbol_ShowWebsite; }
            set {
                mbol_ShowWebsite = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowWebsite"));
            }
        }

        /// <summary>
        /// ShowEmployeesFT and ShowEmployeesPT are two separate flags, so either column can be
        /// shown without the other.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowEmployeesFT {
            get { return mbol_ShowEmployeesFT; }
            set {
                mbol_ShowEmployeesFT = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowEmployeesFT"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowEmployeesPT {
            get { return mbol_ShowEmployeesPT; }
            set {
                mbol_ShowEmployeesPT = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowEmployeesPT"));
            }
        }

        /// <summary>
        /// ShowSalFormal, ShowSalInformal, ShowSalMailLabel, ShowSal4, ShowSal5 and ShowSal6 are
        /// six independent flags, each paired with its own Sal…FriendlyName string. The three
        /// numbered names carry no descriptive word, so their display-name strings are the only
        /// other text this class holds for them.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowSalFormal {
            get { return mbol_ShowSalFormal; }
            set {
                mbol_ShowSalFormal = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSalFormal"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowSalInformal {
            get { return mbol_ShowSalInformal; }
            set {
                mbol_ShowSalInformal = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSalInformal"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowSalMailLabel {
            get { return mbol_ShowSalMailLabel; }
            set {
                mbol_ShowSalMailLabel = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSalMailLabel"));
            }
        }

        /// <summary>
        /// ShowSal4 follows ShowSalMailLabel here, and mstr_Sal4FriendlyName follows
        /// mstr_SalMailLabelFriendlyName. The numbered entries keep the same relative order in all
        /// four blocks.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowSal4 {
            get { return mbol_ShowSal4; }
            set {
                mbol_ShowSal4 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSal4"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowSal5 {
            get { return mbol_ShowSal5; }
            set {
                mbol_ShowSal5 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSal5"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowSal6 {
            get { return mbol_ShowSal6; }
            set {
                mbol_ShowSal6 = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSal6"));
            }
        }

        /// <summary>
        /// ShowInactive is stored like any other column flag. The class filters no rows; it only
        /// records the value and announces the change.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowInactive {
            get { return mbol_ShowInactive; }
            set {
                mbol_ShowInactive = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowInactive"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowCustomers {
            get { return mbol_ShowCustomers; }
            set {
                mbol_ShowCustomers = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowCustomers"));
            }
        }

        /// <summary>
        /// Main-profile flags begin here: ShowMainProfileName, WorkPhone, HomePhone and Email, then
        /// ShowNextContactDate, then ShowMainProfilePrefix through ShowMainProfileSuffix. The same
        /// interleaving appears in both field blocks and in the display-name properties.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMainProfileName {
            get { return mbol_ShowMainProfileName; }
            set {
                mbol_ShowMainProfileName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileName"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileWorkPhone {
            get { return mbol_ShowMainProfileWorkPhone; }
            set {
                mbol_ShowMainProfileWorkPhone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileWorkPhone"));
            }
        }

        /// <summary>
        /// The stem MainProfileHomePhone has no TollFree in it, unlike ShowHomeTollFreePhone. A
        /// search by matching stem will not pair these two columns.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMainProfileHomePhone {
            get { return mbol_ShowMainProfileHomePhone; }
            set {
                mbol_ShowMainProfileHomePhone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileHomePhone"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileEmail {
            get { return mbol_ShowMainProfileEmail; }
            set {
                mbol_ShowMainProfileEmail = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileEmail"));
            }
        }

        /// <summary>
        /// ShowNextContactDate sits among the main-profile flags but has no MainProfile prefix.
        /// ShowLastContactDate and ShowLastContactType are declared much later, near the end.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowNextContactDate {
            get { return mbol_ShowNextContactDate; }
            set {
                mbol_ShowNextContactDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowNextContactDate"));
            }
        }

        /// <summary>
        /// ShowMainProfilePrefix through ShowMainProfileSuffix follow the same order as ShowPrefix
        /// through ShowSuffix, and each has its own field and notification.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMainProfilePrefix {
            get { return mbol_ShowMainProfilePrefix; }
            set {
                mbol_ShowMainProfilePrefix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfilePrefix"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileFirstName {
            get { return mbol_ShowMainProfileFirstName; }
            set {
                mbol_ShowMainProfileFirstName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileFirstName"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileMI {
            get { return mbol_ShowMainProfileMI; }
            set {
                mbol_ShowMainProfileMI = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileMI"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileLastName {
            get { return mbol_ShowMainProfileLastName; }
            set {
                mbol_ShowMainProfileLastName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileLastName"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMainProfileSuffix {
            get { return mbol_ShowMainProfileSuffix; }
            set {
                mbol_ShowMainProfileSuffix = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMainProfileSuffix"));
            }
        }

        /// <summary>
        /// ShowAnnualDues, ShowMembershipLevel and ShowMemberSince are adjacent. The other
        /// dues-related flags come later, after ShowReceivesCommunication: ShowNonDuesBillings,
        /// ShowDuesDatePaid, ShowDuesAnchorMonth and ShowSumofAmountDue.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowAnnualDues {
            get { return mbol_ShowAnnualDues; }
            set {
                mbol_ShowAnnualDues = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowAnnualDues"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowMembershipLevel {
            get { return mbol_ShowMembershipLevel; }
            set {
                mbol_ShowMembershipLevel = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMembershipLevel"));
            }
        }

        /// <summary>
        /// ShowMemberSince and ShowMember differ only by the Since suffix. A listener that checks
        /// with StartsWith("ShowMember") matches both, while an exact comparison matches only one.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMemberSince {
            get { return mbol_ShowMemberSince; }
            set {
                mbol_ShowMemberSince = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMemberSince"));
            }
        }

        /// <summary>
        /// ShowMobilePhone and ShowExt are declared after the dues flags rather than next to
        /// ShowWorkPhone, in every block.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowMobilePhone {
            get { return mbol_ShowMobilePhone; }
            set {
                mbol_ShowMobilePhone = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowMobilePhone"));
            }
        }

        /// <summary>
        /// ShowExt is its own column flag. Turning on ShowWorkPhone or ShowMobilePhone does not
        /// turn it on.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowExt {
            get { return mbol_ShowExt; }
            set {
                mbol_ShowExt = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowExt"));
            }
        }

        /// <summary>
        /// ShowUnits records only whether the column shows. How any value for that column is
        /// obtained is outside this class.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowUnits {
            get { return mbol_ShowUnits; }
            set {
                mbol_ShowUnits = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowUnits"));
            }
        }

        /// <summary>
        /// ShowProfileType, ShowManagementCompany, ShowOwner and ShowRole are adjacent and
        /// independent. Each raises only its own name.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowProfileType {
            get { return mbol_ShowProfileType; }
            set {
                mbol_ShowProfileType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowProfileType"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowManagementCompany {
            get { return mbol_ShowManagementCompany; }
            set {
                mbol_ShowManagementCompany = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowManagementCompany"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowOwner {
            get { return mbol_ShowOwner; }
            set {
                mbol_ShowOwner = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowOwner"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowRole {
            get { return mbol_ShowRole; }
            set {
                mbol_ShowRole = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowRole"));
            }
        }

        /// <summary>
        /// ShowPrimaryCategory is followed by ShowListingLevel and ShowDetailListingLevel. The last
        /// two are separate fields, so either listing column can be shown without the other.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowPrimaryCategory {
            get { return mbol_ShowPrimaryCategory; }
            set {
                mbol_ShowPrimaryCategory = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowPrimaryCategory"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowListingLevel {
            get { return mbol_ShowListingLevel; }
            set {
                mbol_ShowListingLevel = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowListingLevel"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowDetailListingLevel {
            get { return mbol_ShowDetailListingLevel; }
            set {
                mbol_ShowDetailListingLevel = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowDetailListingLevel"));
            }
        }

        /// <summary>
        /// The literal "ShowExternalID" uses the same ID casing as the property. ShowProfileID
        /// follows the same casing, so a case-sensitive listener must use ID, not Id.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowExternalID {
            get { return mbol_ShowExternalID; }
            set {
                mbol_ShowExternalID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowExternalID"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowGender {
            get { return mbol_ShowGender; }
            set {
                mbol_ShowGender = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowGender"));
            }
        }

        /// <summary>
        /// ShowPreferredPaymentMethod and ShowPreferredBillingMethod differ by one word. When one
        /// is copied to make the other, both the field and the literal must change, or the copied
        /// setter writes or announces the wrong column.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowPreferredPaymentMethod {
            get { return mbol_ShowPreferredPaymentMethod; }
            set {
                mbol_ShowPreferredPaymentMethod = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowPreferredPaymentMethod"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowPreferredBillingMethod {
            get { return mbol_ShowPreferredBillingMethod; }
            set {
                mbol_ShowPreferredBillingMethod = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowPreferredBillingMethod"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowRelatedOrganization {
            get { return mbol_ShowRelatedOrganization; }
            set {
                mbol_ShowRelatedOrganization = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowRelatedOrganization"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowEditor {
            get { return mbol_ShowEditor; }
            set {
                mbol_ShowEditor = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowEditor"));
            }
        }

        /// <summary>
        /// ShowReceivesCommunication stores visibility only. The class holds no per-profile data,
        /// so the flag says nothing about any individual profile.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowReceivesCommunication {
            get { return mbol_ShowReceivesCommunication; }
            set {
                mbol_ShowReceivesCommunication = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowReceivesCommunication"));
            }
        }

        /// <summary>
        /// ShowNonDuesBillings starts a run of four billing-related flags that ends with
        /// ShowSumofAmountDue. The lower-case "of" in SumofAmountDue is spelled the same in the
        /// field, the property, the literal and the display-name member.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowNonDuesBillings {
            get { return mbol_ShowNonDuesBillings; }
            set {
                mbol_ShowNonDuesBillings = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowNonDuesBillings"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowDuesDatePaid {
            get { return mbol_ShowDuesDatePaid; }
            set {
                mbol_ShowDuesDatePaid = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowDuesDatePaid"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowDuesAnchorMonth {
            get { return mbol_ShowDuesAnchorMonth; }
            set {
                mbol_ShowDuesAnchorMonth = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowDuesAnchorMonth"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowSumofAmountDue {
            get { return mbol_ShowSumofAmountDue; }
            set {
                mbol_ShowSumofAmountDue = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowSumofAmountDue"));
            }
        }

        /// <summary>
        /// ShowLastEventAttended and ShowLastEventSignedUpfor are separate. The lower-case "for" in
        /// LastEventSignedUpfor is part of the exact name everywhere it appears, including the
        /// notification literal.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowLastEventAttended {
            get { return mbol_ShowLastEventAttended; }
            set {
                mbol_ShowLastEventAttended = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastEventAttended"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowLastEventSignedUpfor {
            get { return mbol_ShowLastEventSignedUpfor; }
            set {
                mbol_ShowLastEventSignedUpfor = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastEventSignedUpfor"));
            }
        }

        /// <summary>
        /// ShowEventsPast12Months, ShowReferralsPast12Months and, later, ShowContactsPast12Months
        /// record only whether those columns show. The class does no date arithmetic, so the
        /// twelve-month window is not defined here.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowEventsPast12Months {
            get { return mbol_ShowEventsPast12Months; }
            set {
                mbol_ShowEventsPast12Months = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowEventsPast12Months"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowReferralsPast12Months {
            get { return mbol_ShowReferralsPast12Months; }
            set {
                mbol_ShowReferralsPast12Months = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowReferralsPast12Months"));
            }
        }

        /// <summary>
        /// ShowLastLoginDate, ShowLastContactDate and ShowLastContactType are separate flags. A
        /// contact date column can be shown without the contact type column.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowLastLoginDate {
            get { return mbol_ShowLastLoginDate; }
            set {
                mbol_ShowLastLoginDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastLoginDate"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowLastContactDate {
            get { return mbol_ShowLastContactDate; }
            set {
                mbol_ShowLastContactDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastContactDate"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowLastContactType {
            get { return mbol_ShowLastContactType; }
            set {
                mbol_ShowLastContactType = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowLastContactType"));
            }
        }

        [WC_DataStructure(true)]
        public bool ShowContactsPast12Months {
            get { return mbol_ShowContactsPast12Months; }
            set {
                mbol_ShowContactsPast12Months = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowContactsPast12Months"));
            }
        }

        /// <summary>
        /// ShowCounty and ShowCountry close the flag properties and are declared apart from the
        /// address flags around ShowCity. Their names differ by one letter, so an edit to either
        /// must keep its field and literal matched to the right one.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowCounty {
            get { return mbol_ShowCounty; }
            set {
                mbol_ShowCounty = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowCounty"));
            }
        }

        /// <summary>
        /// ShowCountry is the last bool property. The string properties that follow restart the
        /// same order from the profile name.
        /// </summary>
        [WC_DataStructure(true)]
        public bool ShowCountry {
            get { return mbol_ShowCountry; }
            set {
                mbol_ShowCountry = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ShowCountry"));
            }
        }

        /// <summary>
        /// The display-name properties start here, one per flag, in the same order. Each getter
        /// returns null until a value is assigned, so a caller reading any display name that was
        /// never set gets null back, not the property name or any other default.
        /// </summary>
        [WC_DataStructure(true)]
        public string ProfileNameFriendlyName {
            get { return mstr_ProfileNameFriendlyName; }
            set {
                mstr_ProfileNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileNameFriendlyName"));
            }
        }

        /// <summary>
        /// ProfileIDFriendlyName is a plain string with no trimming, length limit or format check.
        /// Assigning two spaces stores two spaces and raises ProfileIDFriendlyName.
        /// </summary>
        [WC_DataStructure(true)]
        public string ProfileIDFriendlyName {
            get { return mstr_ProfileIDFriendlyName; }
            set {
                mstr_ProfileIDFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileIDFriendlyName"));
            }
        }

        /// <summary>
        /// A change here is announced as OrgIndicatorFriendlyName only. A listener that redraws
        /// only when a Show… name arrives will miss edits to display names.
        /// </summary>
        [WC_DataStructure(true)]
        public string OrgIndicatorFriendlyName {
            get { return mstr_OrgIndicatorFriendlyName; }
            set {
                mstr_OrgIndicatorFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OrgIndicatorFriendlyName"));
            }
        }

        /// <summary>
        /// Assigning null is accepted, raises MemberFriendlyName and reads back as null. No
        /// substitution happens at any point.
        /// </summary>
        [WC_DataStructure(true)]
        public string MemberFriendlyName {
            get { return mstr_MemberFriendlyName; }
            set {
                mstr_MemberFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MemberFriendlyName"));
            }
        }

        /// <summary>
        /// The setter does not compare strings, so assigning the text already held still raises
        /// ProfileStatusFriendlyName. The same is true of every string setter in the class.
        /// </summary>
        [WC_DataStructure(true)]
        public string ProfileStatusFriendlyName {
            get { return mstr_ProfileStatusFriendlyName; }
            set {
                mstr_ProfileStatusFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileStatusFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string AssignedToFriendlyName {
            get { return mstr_AssignedToFriendlyName; }
            set {
                mstr_AssignedToFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AssignedToFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string SoldByFriendlyName {
            get { return mstr_SoldByFriendlyName; }
            set {
                mstr_SoldByFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SoldByFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ProspectFriendlyName {
            get { return mstr_ProspectFriendlyName; }
            set {
                mstr_ProspectFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProspectFriendlyName"));
            }
        }

        /// <summary>
        /// PrefixFriendlyName through SuffixFriendlyName hold the display names for the five
        /// name-part flags, in the same order as those flags. Each is set and announced on its own.
        /// </summary>
        [WC_DataStructure(true)]
        public string PrefixFriendlyName {
            get { return mstr_PrefixFriendlyName; }
            set {
                mstr_PrefixFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PrefixFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string FirstNameFriendlyName {
            get { return mstr_FirstNameFriendlyName; }
            set {
                mstr_FirstNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FirstNameFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MIFriendlyName {
            get { return mstr_MIFriendlyName; }
            set {
                mstr_MIFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MIFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string LastNameFriendlyName {
            get { return mstr_LastNameFriendlyName; }
            set {
                mstr_LastNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastNameFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string SuffixFriendlyName {
            get { return mstr_SuffixFriendlyName; }
            set {
                mstr_SuffixFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SuffixFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string TitleFriendlyName {
            get { return mstr_TitleFriendlyName; }
            set {
                mstr_TitleFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("TitleFriendlyName"));
            }
        }

        /// <summary>
        /// ReportNameFriendlyName and TitleFriendlyName are independent strings. Giving both the
        /// same text is allowed, since nothing checks display names for duplicates.
        /// </summary>
        [WC_DataStructure(true)]
        public string ReportNameFriendlyName {
            get { return mstr_ReportNameFriendlyName; }
            set {
                mstr_ReportNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReportNameFriendlyName"));
            }
        }

        /// <summary>
        /// WorkPhoneFriendlyName and the other phone display names are spread over the class in the
        /// same places as their flags, with MobilePhoneFriendlyName and ExtFriendlyName declared
        /// later.
        /// </summary>
        [WC_DataStructure(true)]
        public string WorkPhoneFriendlyName {
            get { return mstr_WorkPhoneFriendlyName; }
            set {
                mstr_WorkPhoneFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("WorkPhoneFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string HomeTollFreePhoneFriendlyName {
            get { return mstr_HomeTollFreePhoneFriendlyName; }
            set {
                mstr_HomeTollFreePhoneFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("HomeTollFreePhoneFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string EmailFriendlyName {
            get { return mstr_EmailFriendlyName; }
            set {
                mstr_EmailFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EmailFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string FaxFriendlyName {
            get { return mstr_FaxFriendlyName; }
            set {
                mstr_FaxFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FaxFriendlyName"));
            }
        }

        /// <summary>
        /// Address1FriendlyName through ZipPostalCodeFriendlyName follow the address flag order
        /// exactly. CountyFriendlyName and CountryFriendlyName again come at the end.
        /// </summary>
        [WC_DataStructure(true)]
        public string Address1FriendlyName {
            get { return mstr_Address1FriendlyName; }
            set {
                mstr_Address1FriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address1FriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string Address2FriendlyName {
            get { return mstr_Address2FriendlyName; }
            set {
                mstr_Address2FriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Address2FriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string CityFriendlyName {
            get { return mstr_CityFriendlyName; }
            set {
                mstr_CityFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CityFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string StateProvFriendlyName {
            get { return mstr_StateProvFriendlyName; }
            set {
                mstr_StateProvFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("StateProvFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ZipPostalCodeFriendlyName {
            get { return mstr_ZipPostalCodeFriendlyName; }
            set {
                mstr_ZipPostalCodeFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ZipPostalCodeFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string WebsiteFriendlyName {
            get { return mstr_WebsiteFriendlyName; }
            set {
                mstr_WebsiteFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("WebsiteFriendlyName"));
            }
        }

        /// <summary>
        /// EmployeesFTFriendlyName and EmployeesPTFriendlyName are separate, so each of the two
        /// columns can carry its own text.
        /// </summary>
        [WC_DataStructure(true)]
        public string EmployeesFTFriendlyName {
            get { return mstr_EmployeesFTFriendlyName; }
            set {
                mstr_EmployeesFTFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EmployeesFTFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string EmployeesPTFriendlyName {
            get { return mstr_EmployeesPTFriendlyName; }
            set {
                mstr_EmployeesPTFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EmployeesPTFriendlyName"));
            }
        }

        /// <summary>
        /// SalFormalFriendlyName through Sal6FriendlyName are six independent strings paired by
        /// stem with the six Sal flags. The numbered ones are the only members in the class that
        /// can hold descriptive text for Sal4, Sal5 and Sal6.
        /// </summary>
        [WC_DataStructure(true)]
        public string SalFormalFriendlyName {
            get { return mstr_SalFormalFriendlyName; }
            set {
                mstr_SalFormalFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SalFormalFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string SalInformalFriendlyName {
            get { return mstr_SalInformalFriendlyName; }
            set {
                mstr_SalInformalFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SalInformalFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string SalMailLabelFriendlyName {
            get { return mstr_SalMailLabelFriendlyName; }
            set {
                mstr_SalMailLabelFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SalMailLabelFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string Sal4FriendlyName {
            get { return mstr_Sal4FriendlyName; }
            set {
                mstr_Sal4FriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Sal4FriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string Sal5FriendlyName {
            get { return mstr_Sal5FriendlyName; }
            set {
                mstr_Sal5FriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Sal5FriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string Sal6FriendlyName {
            get { return mstr_Sal6FriendlyName; }
            set {
                mstr_Sal6FriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Sal6FriendlyName"));
            }
        }

        /// <summary>
        /// InactiveFriendlyName is stored and announced like the rest. Leaving it null while
        /// ShowInactive is true is allowed, because neither setter looks at the other member.
        /// </summary>
        [WC_DataStructure(true)]
        public string InactiveFriendlyName {
            get { return mstr_InactiveFriendlyName; }
            set {
                mstr_InactiveFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InactiveFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string CustomersFriendlyName {
            get { return mstr_CustomersFriendlyName; }
            set {
                mstr_CustomersFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CustomersFriendlyName"));
            }
        }

        /// <summary>
        /// The main-profile display names repeat the interleaving used by the flags: name, work
        /// phone, home phone and email, then NextContactDateFriendlyName, then prefix through
        /// suffix.
        /// </summary>
        [WC_DataStructure(true)]
        public string MainProfileNameFriendlyName {
            get { return mstr_MainProfileNameFriendlyName; }
            set {
                mstr_MainProfileNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileNameFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileWorkPhoneFriendlyName {
            get { return mstr_MainProfileWorkPhoneFriendlyName; }
            set {
                mstr_MainProfileWorkPhoneFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileWorkPhoneFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileHomePhoneFriendlyName {
            get { return mstr_MainProfileHomePhoneFriendlyName; }
            set {
                mstr_MainProfileHomePhoneFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileHomePhoneFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileEmailFriendlyName {
            get { return mstr_MainProfileEmailFriendlyName; }
            set {
                mstr_MainProfileEmailFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileEmailFriendlyName"));
            }
        }

        /// <summary>
        /// NextContactDateFriendlyName sits among the main-profile strings without a MainProfile
        /// prefix, just as its flag does.
        /// </summary>
        [WC_DataStructure(true)]
        public string NextContactDateFriendlyName {
            get { return mstr_NextContactDateFriendlyName; }
            set {
                mstr_NextContactDateFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("NextContactDateFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfilePrefixFriendlyName {
            get { return mstr_MainProfilePrefixFriendlyName; }
            set {
                mstr_MainProfilePrefixFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfilePrefixFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileFirstNameFriendlyName {
            get { return mstr_MainProfileFirstNameFriendlyName; }
            set {
                mstr_MainProfileFirstNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileFirstNameFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileMIFriendlyName {
            get { return mstr_MainProfileMIFriendlyName; }
            set {
                mstr_MainProfileMIFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileMIFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileLastNameFriendlyName {
            get { return mstr_MainProfileLastNameFriendlyName; }
            set {
                mstr_MainProfileLastNameFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileLastNameFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MainProfileSuffixFriendlyName {
            get { return mstr_MainProfileSuffixFriendlyName; }
            set {
                mstr_MainProfileSuffixFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MainProfileSuffixFriendlyName"));
            }
        }

        /// <summary>
        /// AnnualDuesFriendlyName, MembershipLevelFriendlyName and MemberSinceFriendlyName are
        /// adjacent. The other dues-related strings come after ReceivesCommunicationFriendlyName.
        /// </summary>
        [WC_DataStructure(true)]
        public string AnnualDuesFriendlyName {
            get { return mstr_AnnualDuesFriendlyName; }
            set {
                mstr_AnnualDuesFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AnnualDuesFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MembershipLevelFriendlyName {
            get { return mstr_MembershipLevelFriendlyName; }
            set {
                mstr_MembershipLevelFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MembershipLevelFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string MemberSinceFriendlyName {
            get { return mstr_MemberSinceFriendlyName; }
            set {
                mstr_MemberSinceFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MemberSinceFriendlyName"));
            }
        }

        /// <summary>
        /// MobilePhoneFriendlyName and ExtFriendlyName follow the dues strings, matching where
        /// their flags are declared.
        /// </summary>
        [WC_DataStructure(true)]
        public string MobilePhoneFriendlyName {
            get { return mstr_MobilePhoneFriendlyName; }
            set {
                mstr_MobilePhoneFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("MobilePhoneFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ExtFriendlyName {
            get { return mstr_ExtFriendlyName; }
            set {
                mstr_ExtFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ExtFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string UnitsFriendlyName {
            get { return mstr_UnitsFriendlyName; }
            set {
                mstr_UnitsFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("UnitsFriendlyName"));
            }
        }

        /// <summary>
        /// ProfileTypeFriendlyName through DetailListingLevelFriendlyName each have their own
        /// field. Setting one raises only its own name, never a neighbour's.
        /// </summary>
        [WC_DataStructure(true)]
        public string ProfileTypeFriendlyName {
            get { return mstr_ProfileTypeFriendlyName; }
            set {
                mstr_ProfileTypeFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileTypeFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ManagementCompanyFriendlyName {
            get { return mstr_ManagementCompanyFriendlyName; }
            set {
                mstr_ManagementCompanyFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ManagementCompanyFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string OwnerFriendlyName {
            get { return mstr_OwnerFriendlyName; }
            set {
                mstr_OwnerFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("OwnerFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string RoleFriendlyName {
            get { return mstr_RoleFriendlyName; }
            set {
                mstr_RoleFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("RoleFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string PrimaryCategoryFriendlyName {
            get { return mstr_PrimaryCategoryFriendlyName; }
            set {
                mstr_PrimaryCategoryFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PrimaryCategoryFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ListingLevelFriendlyName {
            get { return mstr_ListingLevelFriendlyName; }
            set {
                mstr_ListingLevelFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ListingLevelFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string DetailListingLevelFriendlyName {
            get { return mstr_DetailListingLevelFriendlyName; }
            set {
                mstr_DetailListingLevelFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DetailListingLevelFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ExternalIDFriendlyName {
            get { return mstr_ExternalIDFriendlyName; }
            set {
                mstr_ExternalIDFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ExternalIDFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string GenderFriendlyName {
            get { return mstr_GenderFriendlyName; }
            set {
                mstr_GenderFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("GenderFriendlyName"));
            }
        }

        /// <summary>
        /// PreferredPaymentMethodFriendlyName and PreferredBillingMethodFriendlyName differ by one
        /// word in the field, the property and the literal. All three have to stay in step for
        /// name-based listeners to see the right member.
        /// </summary>
        [WC_DataStructure(true)]
        public string PreferredPaymentMethodFriendlyName {
            get { return mstr_PreferredPaymentMethodFriendlyName; }
            set {
                mstr_PreferredPaymentMethodFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PreferredPaymentMethodFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string PreferredBillingMethodFriendlyName {
            get { return mstr_PreferredBillingMethodFriendlyName; }
            set {
                mstr_PreferredBillingMethodFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PreferredBillingMethodFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string RelatedOrganizationFriendlyName {
            get { return mstr_RelatedOrganizationFriendlyName; }
            set {
                mstr_RelatedOrganizationFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("RelatedOrganizationFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string EditorFriendlyName {
            get { return mstr_EditorFriendlyName; }
            set {
                mstr_EditorFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EditorFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ReceivesCommunicationFriendlyName {
            get { return mstr_ReceivesCommunicationFriendlyName; }
            set {
                mstr_ReceivesCommunicationFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReceivesCommunicationFriendlyName"));
            }
        }

        /// <summary>
        /// NonDuesBillingsFriendlyName through SumofAmountDueFriendlyName keep the exact casing of
        /// their flags, including the lower-case "of". Pairing by stem only works if that casing
        /// matches.
        /// </summary>
        [WC_DataStructure(true)]
        public string NonDuesBillingsFriendlyName {
            get { return mstr_NonDuesBillingsFriendlyName; }
            set {
                mstr_NonDuesBillingsFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("NonDuesBillingsFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string DuesDatePaidFriendlyName {
            get { return mstr_DuesDatePaidFriendlyName; }
            set {
                mstr_DuesDatePaidFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DuesDatePaidFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string DuesAnchorMonthFriendlyName {
            get { return mstr_DuesAnchorMonthFriendlyName; }
            set {
                mstr_DuesAnchorMonthFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DuesAnchorMonthFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string SumofAmountDueFriendlyName {
            get { return mstr_SumofAmountDueFriendlyName; }
            set {
                mstr_SumofAmountDueFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SumofAmountDueFriendlyName"));
            }
        }

        /// <summary>
        /// LastEventAttendedFriendlyName and LastEventSignedUpforFriendlyName keep the lower-case
        /// "for" of their flag. EventsPast12MonthsFriendlyName and
        /// ReferralsPast12MonthsFriendlyName follow.
        /// </summary>
        [WC_DataStructure(true)]
        public string LastEventAttendedFriendlyName {
            get { return mstr_LastEventAttendedFriendlyName; }
            set {
                mstr_LastEventAttendedFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastEventAttendedFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string LastEventSignedUpforFriendlyName {
            get { return mstr_LastEventSignedUpforFriendlyName; }
            set {
                mstr_LastEventSignedUpforFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastEventSignedUpforFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string EventsPast12MonthsFriendlyName {
            get { return mstr_EventsPast12MonthsFriendlyName; }
            set {
                mstr_EventsPast12MonthsFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EventsPast12MonthsFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ReferralsPast12MonthsFriendlyName {
            get { return mstr_ReferralsPast12MonthsFriendlyName; }
            set {
                mstr_ReferralsPast12MonthsFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReferralsPast12MonthsFriendlyName"));
            }
        }

        /// <summary>
        /// LastLoginDateFriendlyName, LastContactDateFriendlyName, LastContactTypeFriendlyName and
        /// ContactsPast12MonthsFriendlyName follow the same order as their flags.
        /// </summary>
        [WC_DataStructure(true)]
        public string LastLoginDateFriendlyName {
            get { return mstr_LastLoginDateFriendlyName; }
            set {
                mstr_LastLoginDateFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastLoginDateFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string LastContactDateFriendlyName {
            get { return mstr_LastContactDateFriendlyName; }
            set {
                mstr_LastContactDateFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastContactDateFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string LastContactTypeFriendlyName {
            get { return mstr_LastContactTypeFriendlyName; }
            set {
                mstr_LastContactTypeFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastContactTypeFriendlyName"));
            }
        }

        [WC_DataStructure(true)]
        public string ContactsPast12MonthsFriendlyName {
            get { return mstr_ContactsPast12MonthsFriendlyName; }
            set {
                mstr_ContactsPast12MonthsFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ContactsPast12MonthsFriendlyName"));
            }
        }

        /// <summary>
        /// CountyFriendlyName and CountryFriendlyName close the string properties, mirroring
        /// ShowCounty and ShowCountry. A new column added after them keeps the two runs of
        /// properties in the same order.
        /// </summary>
        [WC_DataStructure(true)]
        public string CountyFriendlyName {
            get { return mstr_CountyFriendlyName; }
            set {
                mstr_CountyFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CountyFriendlyName"));
            }
        }

        /// <summary>
        /// CountryFriendlyName is the last member of the class. Like every display name, it stays
        /// null until assigned and raises its own name on every set.
        /// </summary>
        [WC_DataStructure(true)]
        public string CountryFriendlyName {
            get { return mstr_CountryFriendlyName; }
            set {
                mstr_CountryFriendlyName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CountryFriendlyName"));
            }
        }
    }
}

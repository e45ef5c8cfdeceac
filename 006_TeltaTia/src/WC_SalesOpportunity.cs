/*
 * Holds one sales opportunity record as private fields exposed through public properties, on a
 * class derived from WC_DataStructureBase. Every property carries the WC_DataStructure(true)
 * attribute. Each setter stores the new value first and then calls the inherited
 * OnPropertyChanged, passing a PropertyChangedEventArgs named after that property. No setter
 * validates or converts its value, and none writes any field but its own. Values that belong
 * together, such as a status flag and its date or an estimate and an actual amount, therefore stay
 * consistent only if callers set both.
 */
using System;
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_SalesOpportunity : WC_DataStructureBase
    {

        #region private declarations

        /// <summary>
        /// Every integer ID and reference starts at 0, so a new instance reads 0 for each of them
        /// until a caller assigns one. The class itself gives 0 no special meaning.
        /// </summary>
        int mint_SalesID = 0;
        int mint_ProfileID = 0;
        int mint_WorkingWithProfileID = 0;
        int mint_ReferredByProfileID = 0;
        int mint_ItemNum = 0;
        /// <summary>
        /// Probability is stored as text rather than a number, so the property accepts any string,
        /// and null if a caller assigns it.
        /// </summary>
        string mstr_Probability = "";
        /// <summary>
        /// DateTime.Today is evaluated when each instance is constructed, so every date field
        /// starts at midnight of the local current day. For example, an object built on one day and
        /// another built the next day start with dates one day apart.
        /// </summary>
        DateTime mdte_EsitmatedClose = DateTime.Today;
        /// <summary>
        /// Money values are doubles starting at 0. The class applies no rounding or sign check, so
        /// negative amounts are stored as given.
        /// </summary>
        double mdbl_EstimatedAmount = 0;
        string mstr_Descr = "";
        int mint_AssignedTo = 0;
        /// <summary>
        /// Closed and ClosedDate are independent fields. ClosedDate already holds the construction
        /// date while Closed is false, so the date alone does not show whether the opportunity has
        /// closed.
        /// </summary>
        bool mbol_Closed = false;
        DateTime mdte_ClosedDate = DateTime.Today;
        bool mbol_Expired = false;
        DateTime mdte_ExpireDate = DateTime.Today;
        double mdbl_ActualAmount = 0;
        string mstr_Source = "";
        /// <summary>
        /// As with Closed, the Lost flag, LostDate and LostReason are separate. LostReason stays an
        /// empty string unless a caller sets it.
        /// </summary>
        bool mbol_Lost = false;
        DateTime mdte_LostDate = DateTime.Today;
        string mstr_LostReason = "";
        bool mbol_Started = false;
        DateTime mdte_DateStarted = DateTime.Today;
        /// <summary>
        /// DateCreated, DateChanged and LastChangeDate start equal. Nothing in this class refreshes
        /// them when another property is assigned.
        /// </summary>
        DateTime mdte_DateCreated = DateTime.Today;
        DateTime mdte_DateChanged = DateTime.Today;
        /// <summary>
        /// The creator and last-changer names start as empty strings, not null.
        /// </summary>
        string mstr_CreatedBy = "";
        string mstr_LastChangedBy = "";
        DateTime mdte_LastChangeDate = DateTime.Today;
        double mdbl_InitialPayment = 0;
        string mstr_ProposalDescr = "";
        double mdbl_RenewalAmount = 0;
        string mstr_AgreementDescr = "";
        string mstr_PaymentTerms = "";
        /// <summary>
        /// The URL fields are plain strings. No format or reachability check is made on assignment.
        /// </summary>
        string mstr_ProposalURL = "";
        string mstr_AgreementURL = "";
        int mint_ProjectID = 0;
        double mdbl_ActualRenewalAmount = 0;
        #endregion

        #region public properties

        /// <summary>
        /// This property and every other public property below carry the same
        /// WC_DataStructure(true) marking, so all of them are marked alike.
        /// </summary>
        [WC_DataStructure(true)]
        public int SalesID
        {
            get { return mint_SalesID; }
            // The field is written before the notification is raised, so a handler that reads
            // SalesID sees the new value. Notification is raised on every assignment, even when
            // the new value equals the old one.
            set
            {
                mint_SalesID = value;
                // The name passed in the event args is a string literal, not derived from the
                // property. Renaming the property without changing this literal would leave
                // listeners receiving a name that no longer matches any property.
                OnPropertyChanged(new PropertyChangedEventArgs("SalesID"));
            }
        }

        [WC_DataStructure(true)]
        public int ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProfileID"));
            }
        }

        [WC_DataStructure(true)]
        public int WorkingWithProfileID
        {
            get { return mint_WorkingWithProfileID; }
            set
            {
                mint_WorkingWithProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("WorkingWithProfileID"));
            }
        }

        [WC_DataStructure(true)]
        public int ReferredByProfileID
        {
            get { return mint_ReferredByProfileID; }
            set
            {
                mint_ReferredByProfileID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ReferredByProfileID"));
            }
        }

        [WC_DataStructure(true)]
        public int ItemNum
        {
            get { return mint_ItemNum; }
            set
            {
                mint_ItemNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ItemNum"));
            }
        }

        /// <summary>
        /// Because Probability is a string, comparing or sorting opportunities by it follows text
        /// order. For example, "9" sorts after "10".
        /// </summary>
        [WC_DataStructure(true)]
        public string Probability
        {
            get { return mstr_Probability; }
            set
            {
                mstr_Probability = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Probability"));
            }
        }

        /// <summary>
        /// The property name is spelled EsitmatedClose, and the event string uses the same
        /// spelling. The two must remain identical for listeners matching on the name.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime EsitmatedClose
        {
            get { return mdte_EsitmatedClose; }
            set
            {
                mdte_EsitmatedClose = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EsitmatedClose"));
            }
        }

        /// <summary>
        /// EstimatedAmount is never recalculated from ActualAmount or any other field. It only
        /// changes when assigned.
        /// </summary>
        [WC_DataStructure(true)]
        public double EstimatedAmount
        {
            get { return mdbl_EstimatedAmount; }
            set
            {
                mdbl_EstimatedAmount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("EstimatedAmount"));
            }
        }

        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
            }
        }

        [WC_DataStructure(true)]
        public int AssignedTo
        {
            get { return mint_AssignedTo; }
            set
            {
                mint_AssignedTo = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AssignedTo"));
            }
        }

        /// <summary>
        /// Setting Closed to true leaves ClosedDate, Expired and Lost unchanged. A caller that
        /// marks the opportunity closed has to set ClosedDate separately if the construction-day
        /// default is not wanted.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Closed
        {
            get { return mbol_Closed; }
            set
            {
                mbol_Closed = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Closed"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ClosedDate
        {
            get { return mdte_ClosedDate; }
            set
            {
                mdte_ClosedDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ClosedDate"));
            }
        }

        /// <summary>
        /// Expired and ExpireDate follow the same pattern as Closed: assigning one raises a
        /// notification for that property only.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Expired
        {
            get { return mbol_Expired; }
            set
            {
                mbol_Expired = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Expired"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime ExpireDate
        {
            get { return mdte_ExpireDate; }
            set
            {
                mdte_ExpireDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ExpireDate"));
            }
        }

        /// <summary>
        /// ActualAmount starts at 0 and is not tied to Closed, so it can be nonzero on an open
        /// opportunity or 0 on a closed one.
        /// </summary>
        [WC_DataStructure(true)]
        public double ActualAmount
        {
            get { return mdbl_ActualAmount; }
            set
            {
                mdbl_ActualAmount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ActualAmount"));
            }
        }

        [WC_DataStructure(true)]
        public string Source
        {
            get { return mstr_Source; }
            set
            {
                mstr_Source = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Source"));
            }
        }

        /// <summary>
        /// The Lost setter raises only "Lost". Code listening for LostDate or LostReason gets no
        /// event unless those properties are assigned too.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Lost
        {
            get { return mbol_Lost; }
            set
            {
                mbol_Lost = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Lost"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime LostDate
        {
            get { return mdte_LostDate; }
            set
            {
                mdte_LostDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LostDate"));
            }
        }

        [WC_DataStructure(true)]
        public string LostReason
        {
            get { return mstr_LostReason; }
            set
            {
                mstr_LostReason = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LostReason"));
            }
        }

        /// <summary>
        /// Started and DateStarted are separate. DateStarted reads the construction date even while
        /// Started is false.
        /// </summary>
        [WC_DataStructure(true)]
        public bool Started
        {
            get { return mbol_Started; }
            set
            {
                mbol_Started = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Started"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateStarted
        {
            get { return mdte_DateStarted; }
            set
            {
                mdte_DateStarted = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateStarted"));
            }
        }

        /// <summary>
        /// DateCreated is freely settable like every other property, so nothing here keeps it
        /// earlier than DateChanged or LastChangeDate.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));
            }
        }

        [WC_DataStructure(true)]
        public string CreatedBy
        {
            get { return mstr_CreatedBy; }
            set
            {
                mstr_CreatedBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("CreatedBy"));
            }
        }

        /// <summary>
        /// LastChangedBy is not filled in automatically when other setters run. It changes only
        /// when assigned directly.
        /// </summary>
        [WC_DataStructure(true)]
        public string LastChangedBy
        {
            get { return mstr_LastChangedBy; }
            set
            {
                mstr_LastChangedBy = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastChangedBy"));
            }
        }

        /// <summary>
        /// Assigning any other property leaves LastChangeDate as it was. Change tracking through
        /// this field depends on callers setting it.
        /// </summary>
        [WC_DataStructure(true)]
        public DateTime LastChangeDate
        {
            get { return mdte_LastChangeDate; }
            set
            {
                mdte_LastChangeDate = value;
                OnPropertyChanged(new PropertyChangedEventArgs("LastChangeDate"));
            }
        }

        /// <summary>
        /// InitialPayment, RenewalAmount and ActualRenewalAmount are stored independently. No total
        /// or balance is derived from them in this class.
        /// </summary>
        [WC_DataStructure(true)]
        public double InitialPayment
        {
            get { return mdbl_InitialPayment; }
            set
            {
                mdbl_InitialPayment = value;
                OnPropertyChanged(new PropertyChangedEventArgs("InitialPayment"));
            }
        }

        [WC_DataStructure(true)]
        public string ProposalDescr
        {
            get { return mstr_ProposalDescr; }
            set
            {
                mstr_ProposalDescr = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProposalDescr"));
            }
        }

        [WC_DataStructure(true)]
        public double RenewalAmount
        {
            get { return mdbl_RenewalAmount; }
            set
            {
                mdbl_RenewalAmount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("RenewalAmount"));
            }
        }

        [WC_DataStructure(true)]
        public string AgreementDescr
        {
            get { return mstr_AgreementDescr; }
            set
            {
                mstr_AgreementDescr = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AgreementDescr"));
            }
        }

        [WC_DataStructure(true)]
        public string PaymentTerms
        {
            get { return mstr_PaymentTerms; }
            set
            {
                mstr_PaymentTerms = value;
                OnPropertyChanged(new PropertyChangedEventArgs("PaymentTerms"));
            }
        }

        /// <summary>
        /// ProposalURL and AgreementURL accept any string, including an empty one, which is also
        /// their starting value.
        /// </summary>
        [WC_DataStructure(true)]
        public string ProposalURL
        {
            get { return mstr_ProposalURL; }
            set
            {
                mstr_ProposalURL = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProposalURL"));
            }
        }

        [WC_DataStructure(true)]
        public string AgreementURL
        {
            get { return mstr_AgreementURL; }
            set
            {
                mstr_AgreementURL = value;
                OnPropertyChanged(new PropertyChangedEventArgs("AgreementURL"));
            }
        }

        /// <summary>
        /// ProjectID starts at 0 like the other IDs. Assigning it raises "ProjectID" and touches no
        /// other field.
        /// </summary>
        [WC_DataStructure(true)]
        public int ProjectID
        {
            get { return mint_ProjectID; }
            set
            {
                mint_ProjectID = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ProjectID"));
            }
        }

        /// <summary>
        /// ActualRenewalAmount is not computed from RenewalAmount. For example, setting
        /// RenewalAmount to 500 leaves it at 0 until it is assigned itself.
        /// </summary>
        [WC_DataStructure(true)]
        public double ActualRenewalAmount
        {
            get { return mdbl_ActualRenewalAmount; }
            set
            {
                // As in every setter here, the store happens before the notification, so handlers
                // reading the property see the assigned value.
                mdbl_ActualRenewalAmount = value;
                OnPropertyChanged(new PropertyChangedEventArgs("ActualRenewalAmount"));
            }
        }

        #endregion

    }
}

/*
 * Holds one event sponsor entry: the profile and event keys, creation and change dates, sponsor
 * name, message, logo address, website and two ordering values. Setters store into private fields
 * and report the change through OnPropertyChanged by property name; DisplayOrder is the one
 * property that only stores. SponserID and SponsorID are two names over a single field. The two
 * Has… properties test the message and logo text on every read.
 */
using System;

namespace TeltaTia
{
    public class WC_EventSponsor : WC_DataStructureBase
    {
        private int mint_SponserID = 0;
        private int mint_ProfileID = 0;
        private int mint_EventID = 0;
        /// <summary>
        /// Both dates start as DateTime.Today, the local date at midnight when the instance is
        /// built.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        private DateTime mdte_DateChanged = DateTime.Today;
        private String mstr_SponsorMessage = "";
        private String mstr_SponsorLogoURL = "";
        private String mstr_SponsorWebsite = "";
        private String mstr_SponsorName = "";
        /// <summary>
        /// Sort is a free string held apart from the integer DisplayOrder; nothing here derives one
        /// from the other.
        /// </summary>
        private String mstr_Sort = "";
        private Int32 mint_DisplayOrder = 0;

        // * * * 
        // Object Properties
        // * * * 
        [WC_DataStructure(true)]
        public Int32 SponserID
        {
            get { return mint_SponserID; }
            set
            {
                // SponserID and SponsorID read and write the same field, mint_SponserID. Each
                // setter reports both names, so views bound to either name refresh.
                mint_SponserID = value;
                OnPropertyChanged("SponserID");
                OnPropertyChanged("SponsorID");
            }
        }

        /// <summary>
        /// Second name for the same value as SponserID; assigning either one changes both.
        /// </summary>
        [WC_DataStructure(true)]
        public Int32 SponsorID
        {
            get { return mint_SponserID; }
            set
            {
                mint_SponserID = value;
                OnPropertyChanged("SponserID");
                OnPropertyChanged("SponsorID");
            }
        }

        [WC_DataStructure(true)]
        public Int32 ProfileID
        {
            get { return mint_ProfileID; }
            set
            {
                mint_ProfileID = value;
                OnPropertyChanged("ProfileID");
            }
        }

        [WC_DataStructure(true)]
        public Int32 EventID
        {
            get { return mint_EventID; }
            set
            {
                mint_EventID = value;
                OnPropertyChanged("EventID");
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
                OnPropertyChanged("DateCreated");
            }
        }

        [WC_DataStructure(true)]
        public DateTime DateChanged 
        {
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
                OnPropertyChanged("DateChanged");
            }
        }

        [WC_DataStructure(true)]
        public String SponsorMessage
        {
            get { return mstr_SponsorMessage; }
            set
            {
                mstr_SponsorMessage = value;
                OnPropertyChanged("SponsorMessage");
            }
        }

        [WC_DataStructure(true)]
        public String SponsorLogoURL
        {
            get { return mstr_SponsorLogoURL; }
            set
            {
                mstr_SponsorLogoURL = value;
                OnPropertyChanged("SponsorLogoURL");
            }
        }

        [WC_DataStructure(true)]
        public String SponsorWebsite
        {
            get { return mstr_SponsorWebsite; }
            set
            {
                mstr_SponsorWebsite = value;
                OnPropertyChanged("SponsorWebsite");
            }
        }

        [WC_DataStructure(true)]
        public String SponsorName
        {
            get { return mstr_SponsorName; }
            set
            {
                mstr_SponsorName = value;
                OnPropertyChanged("SponsorName");
            }
        }

        [WC_DataStructure(true)]
        public String Sort
        {
            get { return mstr_Sort; }
            set
            {
                mstr_Sort = value;
                OnPropertyChanged("Sort");
            }
        }

        [WC_DataStructure(true)]
        public Int32 DisplayOrder {
            get { return mint_DisplayOrder; }
            // DisplayOrder stores its value without calling OnPropertyChanged, so listeners are
            // not told of changes.
            set { mint_DisplayOrder = value; }
        
        }

        // * * * 
        // Other Properties
        // * * * 

        public Boolean HasSponsorLogo
        {
            get
            {
                // Trim runs before the emptiness test, so a URL made only of spaces counts as no
                // logo. SponsorLogoURL must not be null here, because calling Trim on null throws
                // NullReferenceException. It starts as an empty string, so only an explicit null
                // assignment reaches that case.
                if (!String.IsNullOrEmpty(SponsorLogoURL.Trim())) { 
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

        public Boolean HasSponsorMessage
        {
            get
            {
                // Same rule as HasSponsorLogo: a message of only whitespace counts as absent, and
                // a null message would make Trim throw.
                if (!String.IsNullOrEmpty(SponsorMessage.Trim()))
                {
                    return true;
                }
                else
                {
                    return false;
                }
            }
        }

    }
}

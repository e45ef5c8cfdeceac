using System;

namespace TeltaTia
{
    /// <summary> Represents a WC_EventSignUpNotification object </summary>
    public class WC_EventSignUpNotification : WC_DataStructureBase
    {
        #region Public Properties

        /// <summary> Stores the value in mint_EventSignUpNotificationID of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public int EventSignUpNotificationID
        {
            #region Getter/Setter
            // Unlike WC_EventSignUp, none of the setters in this class raise PropertyChanged, so
            // bound views do not see changes to a notification.
            get { return mint_EventSignUpNotificationID; }
            set
            {
                mint_EventSignUpNotificationID = value;
            }
            #endregion
        }//End of Public Property EventSignUpNotificationID

        /// <summary> Stores the value in mint_EventID of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public int EventID
        {
            #region Getter/Setter
            get { return mint_EventID; }
            set
            {
                mint_EventID = value;
            }
            #endregion
        }//End of Public Property EventID

        /// <summary> Stores the value in mstr_FirstName of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public string FirstName
        {
            #region Getter/Setter
            // The name and email default to string.Empty, not null, for a new object; a setter can
            // still store null.
            get { return mstr_FirstName; }
            set
            {
                mstr_FirstName = value;
            }
            #endregion
        }//End of Public Property FirstName

        /// <summary> Stores the value in mstr_LastName of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public string LastName
        {
            #region Getter/Setter
            get { return mstr_LastName; }
            set
            {
                mstr_LastName = value;
            }
            #endregion
        }//End of Public Property LastName

        /// <summary> Stores the value in mstr_Email of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public string Email
        {
            #region Getter/Setter
            get { return mstr_Email; }
            set
            {
                mstr_Email = value;
            }
            #endregion
        }//End of Public Property Email

        /// <summary> Stores the value in mint_UserNum of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public int UserNum
        {
            #region Getter/Setter
            get { return mint_UserNum; }
            set
            {
                mint_UserNum = value;
            }
            #endregion
        }//End of Public Property UserNum

        /// <summary> Stores the value in mdte_DateCreated of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            #region Getter/Setter
            // The dates default to DateTime.Today when the object is built, which is midnight of
            // that day, until a real value is set.
            get { return mdte_DateCreated; }
            set
            {
                mdte_DateCreated = value;
            }
            #endregion
        }//End of Public Property DateCreated

        /// <summary> Stores the value in mdte_DateChanged of WC_EventSignUpNotification </summary>
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            #region Getter/Setter
            get { return mdte_DateChanged; }
            set
            {
                mdte_DateChanged = value;
            }
            #endregion
        }//End of Public Property DateChanged

        /// <summary> Stores the value in mint_EventSignUpNotificationID of WC_EventSignUpNotification </summary>
        private int mint_EventSignUpNotificationID = 0;
        /// <summary> Stores the value in mint_EventID of WC_EventSignUpNotification </summary>
        private int mint_EventID = 0;
        /// <summary> Stores the value in mstr_FirstName of WC_EventSignUpNotification </summary>
        private string mstr_FirstName = string.Empty;
        /// <summary> Stores the value in mstr_LastName of WC_EventSignUpNotification </summary>
        private string mstr_LastName = string.Empty;
        /// <summary> Stores the value in mstr_Email of WC_EventSignUpNotification </summary>
        private string mstr_Email = string.Empty;
        /// <summary> Stores the value in mint_UserNum of WC_EventSignUpNotification </summary>
        private int mint_UserNum = 0;
        /// <summary> Stores the value in mdte_DateCreated of WC_EventSignUpNotification </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        /// <summary> Stores the value in mdte_DateChanged of WC_EventSignUpNotification </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        #endregion Public Properties


        #region Constructor for Class WC_EventSignUpNotification
        /// <summary> Constructor For Class </summary>
        public WC_EventSignUpNotification()
            : base()
        {
        }//End of Constructor WC_EventSignUpNotification
        #endregion Constructor for Class WC_EventSignUpNotification
    }//End of Class WC_EventSignUpNotification
}//End of Namespace TeltaTia

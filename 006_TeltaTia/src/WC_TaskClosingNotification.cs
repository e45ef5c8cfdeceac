/*
 * Holds the parts of one notification for a closed task: task ID, recipient, subject, message
 * body, an HTML flag, and survey text and link, each in a private field behind a plain property.
 */
namespace TeltaTia
{
    /// <summary>
    /// Unlike WC_Task it has no base class and raises no change notifications; values are stored
    /// exactly as given.
    /// </summary>
    public class WC_TaskClosingNotification
    {
        #region Fields
        private int mint_TaskID = 0;
        /// <summary>
        /// One string for recipients; the class does not split, parse or check addresses.
        /// </summary>
        private string mstr_EmailTo = "";
        /// <summary>
        /// Defaults to false; the flag is stored only and does not alter Message.
        /// </summary>
        private bool mbol_IsHTML = false;
        private string mstr_Message = "";
        private string mstr_Subject = ""; 
        /// <summary>
        /// SurveyText and SurveyURL are kept apart from Message; nothing here merges them into the
        /// body.
        /// </summary>
        private string mstr_SurveyText = "";
        private string mstr_SurveyURL = "";
        #endregion
        #region Properties
        /// <summary>
        /// Every property of this class carries the WC_DataStructure attribute with
        /// permitNullUpdate: true.
        /// </summary>
        [WC_DataStructure(permitNullUpdate: true)]
        public int TaskID
        {
            get
            {
                return mint_TaskID;
            }
            set
            {
                mint_TaskID = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string EmailTo
        {
            get
            {
                return mstr_EmailTo;
            }
            set
            {
                mstr_EmailTo = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Message
        {
            get
            {
                return mstr_Message;
            }
            set
            {
                mstr_Message = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string Subject
        {
            get
            {
                return mstr_Subject;
            }
            set
            {
                mstr_Subject = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public bool IsHTML
        {
            get
            {
                return mbol_IsHTML;
            }
            set
            {
                mbol_IsHTML = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string SurveyText
        {
            get
            {
                return mstr_SurveyText;
            }
            set
            {
                mstr_SurveyText = value;
            }
        }
        [WC_DataStructure(permitNullUpdate: true)]
        public string SurveyURL
        {
            get
            {
                return mstr_SurveyURL;
            }
            set
            {
                mstr_SurveyURL = value;
            }
        }
        #endregion
    }
}

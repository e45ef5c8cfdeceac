/*
 * Holds one HTML template record: two int ids, a template-type name, the HTML text, a title and an
 * int user number. Each setter stores the value in its private field and then calls the inherited
 * OnPropertyChanged with a PropertyChangedEventArgs naming that property. No comparison with the
 * old value is made, so assigning an equal value still raises the notification. Fields start at 0
 * or the empty string, so a fresh instance returns no null until a caller assigns one.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_HTMLTemplate : WC_DataStructureBase
    {

        #region Properties

        /// <summary>
        /// The field is written before OnPropertyChanged runs, so anything the notification
        /// triggers that reads ID back gets the new value.
        /// </summary>
        [WC_DataStructure(true)]
        public int ID
        {
            get
            {
                return this.mint_ID;
            }
            set
            {
                this.mint_ID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ID"));
            }
        }

        /// <summary>
        /// HTMLTemplateTypeID and the HTMLTemplateType name are stored separately, and setting one
        /// does not update the other, so callers must keep the pair consistent.
        /// </summary>
        [WC_DataStructure(true)]
        public int HTMLTemplateTypeID
        {
            get
            {
                return this.mint_HTMLTemplateTypeID;
            }
            set
            {
                this.mint_HTMLTemplateTypeID = value;
                // The string literal must match the property name exactly; renaming the property
                // without changing this text leaves the notification naming a member that no
                // longer exists.
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTMLTemplateTypeID"));
            }
        }

        [WC_DataStructure(true)]
        public string HTML
        {
            get
            {
                return this.mstr_HTML;
            }
            set
            {
                this.mstr_HTML = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTML"));
            }
        }

        [WC_DataStructure(true)]
        public string Title
        {
            get
            {
                return this.mstr_Title;
            }
            set
            {
                this.mstr_Title = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Title"));
            }
        }

        [WC_DataStructure(true)]
        public int Usernum
        {
            get
            {
                return this.mint_Usernum;
            }
            set
            {
                this.mint_Usernum = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Usernum"));
            }
        }

        [WC_DataStructure(true)]
        public string HTMLTemplateType
        {
            get
            {
                return this.mstr_HTMLTemplateType;
            }
            set
            {
                this.mstr_HTMLTemplateType = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTMLTemplateType"));
            }
        }

        #endregion

        #region Private Properties

        /// <summary>
        /// Defaults of 0 and the empty string mean an unfilled template reports ID 0 and blank HTML
        /// and title rather than null.
        /// </summary>
        private int mint_ID = 0;
        private int mint_HTMLTemplateTypeID = 0;
        private string mstr_HTML = "";
        private string mstr_Title = "";
        private int mint_Usernum = 0;
        private string mstr_HTMLTemplateType = "";
        #endregion

        #region Constructor(s)

        public WC_HTMLTemplate()
        {

        }

        #endregion
    }
}

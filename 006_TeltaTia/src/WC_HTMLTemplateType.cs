/*
 * Describes one HTML template type as an int ID, a type name and a description, each setter
 * storing its value and then raising the inherited property-change notification with the
 * property's name.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_HTMLTemplateType : WC_DataStructureBase
    {
        #region Properties

        /// <summary>
        /// This class keeps no reference to templates, so matching this number against a template's
        /// HTMLTemplateTypeID is the only connection the two shown types carry.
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
                this.OnPropertyChanged(new PropertyChangedEventArgs("HTMLTemplateTypeID"));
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

        [WC_DataStructure(true)]
        public string Descr
        {
            get
            {
                return this.mstr_Descr;
            }
            set
            {
                this.mstr_Descr = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Descr"));
            }
        }

        #endregion

        #region Private Properties

        /// <summary>
        /// An unfilled instance reports ID 0 and blank text rather than null.
        /// </summary>
        private int mint_HTMLTemplateTypeID = 0;
        private string mstr_HTMLTemplateType = "";
        private string mstr_Descr = "";

        #endregion

        #region Constructor(s)

        public WC_HTMLTemplateType()
        {

        }

        #endregion
    }
}

/*
 * Links one tag's text to a report. ID, ReportID and ReportTagID are marked with WC_DataStructure;
 * Tag is not. Every setter raises OnPropertyChanged with its property name. WC_ReportMeta's
 * TagsText setter builds these objects with the report's ReportID and a ReportTagID of 0.
 */
namespace TeltaTia
{
    public class WC_ReportMetaCategoryTag : WC_DataStructureBase
    {
        private int mint_ID = 0;
        [WC_DataStructure(true)]
        public int ID
        {
            get
            {
                return mint_ID;
            }
            set
            {
                mint_ID = value;
                OnPropertyChanged("ID");
            }
        }
        private int mint_ReportID = 0;
        [WC_DataStructure(true)]
        public int ReportID
        {
            get
            {
                return mint_ReportID;
            }
            set
            {
                mint_ReportID = value;
                OnPropertyChanged("ReportID");
            }
        }
        private int mint_ReportTagID = 0;
        [WC_DataStructure(true)]
        public int ReportTagID
        {
            get
            {
                return mint_ReportTagID;
            }
            set
            {
                mint_ReportTagID = value;
                OnPropertyChanged("ReportTagID");
            }
        }

        /// <summary>
        /// Holds the text that WC_ReportMeta.TagsText joins. It can carry a leading space left by
        /// the comma split in that setter.
        /// </summary>
        private string mstr_Tag = "";
        public string Tag
        {
            get
            {
                return mstr_Tag;
            }
            set
            {
                mstr_Tag = value;
                OnPropertyChanged("Tag");
            }
        }
    }
}

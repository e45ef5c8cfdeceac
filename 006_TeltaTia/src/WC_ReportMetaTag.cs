/*
 * Pairs a ReportTagID with its tag text; both are marked with WC_DataStructure and default to 0
 * and the empty string. Each setter stores the value and then raises OnPropertyChanged with the
 * property's name.
 */
namespace TeltaTia
{
    public class WC_ReportMetaTag : WC_DataStructureBase
    {        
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

        private string mstr_Tag = "";
        [WC_DataStructure(true)]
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

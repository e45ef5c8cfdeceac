/*
 * Holds one relation role as an ID, a role name and a description, starting at zero or an empty
 * string and each marked WC_DataStructure(true). Every setter writes its backing field before
 * calling OnPropertyChanged with the property's name, and fires even when the value is unchanged.
 */
using Newtonsoft.Json;

namespace TeltaTia
{
    public class WC_ProfileRelationRole: WC_DataStructureBase
    {
        private int mint_ID = 0;
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set
            {
                mint_ID = value;
                this.OnPropertyChanged("ID");
            }
        }

        private string mstr_Role = "";
        [WC_DataStructure(true)]
        public string Role
        {
            get { return mstr_Role; }
            set
            {
                mstr_Role = value;
                this.OnPropertyChanged("Role");
            }
        }

        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                this.OnPropertyChanged("Descr");
            }
        }
    }
}

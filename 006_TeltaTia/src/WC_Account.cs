/*
 * Holds one account record: an integer ID, account number, description, and two integer IDs for an
 * accounting package and a checkbook. Each setter stores the new value and then calls the
 * inherited OnPropertyChanged with that property's name.
 */
using System;
namespace TeltaTia
{
	[Serializable()]
	public class WC_Account : WC_DataStructureBase
	{
		#region Fields
		/// <summary>
		/// Fields start at zero or empty text, so a new instance returns no nulls from these
		/// getters until a caller assigns one.
		/// </summary>
		private int mint_ID = 0;
		private string mstr_AccountNum = "";
		private string mstr_Descr = "";
		private int mint_AccountingPackageID = 0;
		private int mint_CheckbookID = 0;
        #endregion
		
		#region Properties
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set
            {
                mint_ID = value;
                // The name is a string literal, so renaming the property means changing this
                // string as well.
                OnPropertyChanged("ID"); 
            }
        }
        [WC_DataStructure(true)]
        public string AccountNum
        {
            get { return mstr_AccountNum; }
            set
            {
                mstr_AccountNum = value;
                OnPropertyChanged("AccountNum"); 
            }
        }
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set
            {
                mstr_Descr = value;
                OnPropertyChanged("Descr"); 
            }
        }
        [WC_DataStructure(true)]
        public int AccountingPackageID
        {
            get { return mint_AccountingPackageID; }
            set
            {
                mint_AccountingPackageID = value;
                OnPropertyChanged("AccountingPackageID"); 
            }
        }
        [WC_DataStructure(true)]
        public int CheckbookID
        {
            get { return mint_CheckbookID; }
            set
            {
                mint_CheckbookID = value;
                OnPropertyChanged("CheckbookID"); 
            }
        }
				#endregion

    }
}

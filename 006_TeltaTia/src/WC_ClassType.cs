using System.Linq;

namespace TeltaTia
{
    /// <summary>
    /// Class type record. Its setters use the string overload of OnPropertyChanged, unlike most
    /// other entities in this set.
    /// </summary>
    public class WC_ClassType : WC_DataStructureBase
    {
        /// <summary>
        /// Primary Key for this object.  If this is less than 1 (invalid key), then this is a new object, and will be added to the database on next attempted save.
        /// If this is greater than 0 (valid key), then this object was loaded from the database and does exist in database already, and
        /// will be updated on save attempt.
        /// </summary>
        [WC_DataStructure(true)]
        public int ClassTypeID { get { return this.mint_ClassTypeID; } set { mint_ClassTypeID = value; OnPropertyChanged("ClassTypeID"); } }
        /// <summary>
        /// The property shares the word ClassType with the class name, but it is a separate text
        /// value and defaults to an empty string.
        /// </summary>
        [WC_DataStructure(true)]
        public string ClassType { get { return this.mstr_ClassType; } set { mstr_ClassType = value; OnPropertyChanged("ClassType"); } }
        [WC_DataStructure(true)]
        public string Descr { get { return this.mstr_Descr; } set { mstr_Descr = value; OnPropertyChanged("Descr"); } }

        #region Class Members
        private int mint_ClassTypeID = 0;
        private string mstr_ClassType = "";
        private string mstr_Descr = "";
        #endregion
    }
}

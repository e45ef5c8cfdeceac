/*
 * Holds one row of name data as bindable properties: an id, a parent id, an original and a
 * replacement name, a hide flag, and table and column names. Each setter stores its value and then
 * raises a change notification through the inherited OnPropertyChanged, without validation.
 */
using System.CodeDom;
using System.ComponentModel;
using System.Web;


namespace TeltaTia
{
    public class WC_DatabaseViewNames: WC_DataStructureBase
    {
        public WC_DatabaseViewNames(): base()
        {
        }

        private int mint_ViewNameID = 0;
        /// <summary>
        /// ParentViewNameID defaults to 0 and is never compared with ViewNameID, so an entry can
        /// name itself as its parent.
        /// </summary>
        private int mint_ParentViewNameID = 0;
        /// <summary>
        /// Names start empty, and ReplacementName is not filled from OriginalName when it is left
        /// blank.
        /// </summary>
        private string mstr_OriginalName = "";
        private string mstr_ReplacementName = "";
        /// <summary>
        /// Hide starts false, so an entry is not marked hidden until a caller sets it.
        /// </summary>
        private bool mbol_Hide = false;
        /// <summary>
        /// TableName and ColumnName are independent strings, and nothing here checks them against a
        /// schema.
        /// </summary>
        private string mstr_TableName="";
        private string mstr_ColumnName="";

        [WC_DataStructure(true)]
        public int ViewNameID
        {
            get
            {
                return this.mint_ViewNameID;
            }
            set
            {
                this.mint_ViewNameID = value;
                // Uses PropertyChangedEventArgs from the System.ComponentModel import. The value
                // is stored before the notification, and the name string must match the property
                // for bindings to update.
                this.OnPropertyChanged(new PropertyChangedEventArgs("ViewNameID"));
            }
        }
        [WC_DataStructure(true)]
        public int ParentViewNameID
        {
            get
            {
                return this.mint_ParentViewNameID;
            }
            set
            {
                this.mint_ParentViewNameID = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ParentViewNameID"));
            }
        }
        [WC_DataStructure(true)]
        public string OriginalName
        {
            get
            {
                return this.mstr_OriginalName;
            }
            set
            {
                this.mstr_OriginalName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("OriginalName"));
            }
        }
        [WC_DataStructure(true)]
        public string ReplacementName
        {
            get
            {
                return this.mstr_ReplacementName;
            }
            set
            {
                this.mstr_ReplacementName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ReplacementName"));
            }
        }
        [WC_DataStructure(true)]
        public bool Hide
        {
            get
            {
                return this.mbol_Hide;
            }
            set
            {
                // Notifies on each assignment, including one that sets Hide to the value it
                // already has.
                this.mbol_Hide = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("Hide"));
            }
        }
        [WC_DataStructure(true)]
        public string TableName
        {
            get
            {
                return this.mstr_TableName;
            }
            set
            {
                this.mstr_TableName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("TableName"));
            }
        }
        [WC_DataStructure(true)]
        public string ColumnName
        {
            get
            {
                return this.mstr_ColumnName;
            }
            set
            {
                this.mstr_ColumnName = value;
                this.OnPropertyChanged(new PropertyChangedEventArgs("ColumnName"));
            }
        }
    }
}

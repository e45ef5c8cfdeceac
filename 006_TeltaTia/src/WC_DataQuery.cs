/*
 * Describes one saved query: its ID and user number, name and description, SQL text with a raw-SQL
 * flag, an XML definition, audit dates and editor, and the table or view it reads from. It also
 * holds an optional job link and three lists of WC_DataQueryField, for selected, filter and sort
 * fields. Every setter stores its value and raises PropertyChanged through WC_DataStructureBase,
 * so a bound view sees each change. Nothing here validates the values or keeps the SQL text in
 * step with the field lists.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Xml.Serialization;
using System.ComponentModel;

namespace TeltaTia
{
    /// <summary>
    /// Scalar properties carry WC_DataStructure(true). HasJobID, Job, User and the three field
    /// lists do not.
    /// </summary>
    [Serializable]
    public class WC_DataQuery : WC_DataStructureBase
    {
        public WC_DataQuery() : base() 
        {
        }

        private int mint_ID = 0;
        [WC_DataStructure(true)]
        public int ID
        {
            get { return mint_ID; }
            set { mint_ID = value; this.OnPropertyChanged(new PropertyChangedEventArgs("ID")); }
        }



        private int mint_UserNum = 0;
        [WC_DataStructure(true)]
        public int UserNum
        {
            get { return mint_UserNum; }
            set { mint_UserNum = value; this.OnPropertyChanged(new PropertyChangedEventArgs("UserNum")); }
        }

        private string mstr_Name = "";
        [WC_DataStructure(true)]
        public string Name
        {
            get { return mstr_Name; }
            set { mstr_Name = value; this.OnPropertyChanged(new PropertyChangedEventArgs("Name")); }
        }

        private string mstr_Descr = "";
        [WC_DataStructure(true)]
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; this.OnPropertyChanged(new PropertyChangedEventArgs("Descr")); }
        }


        /// <summary>
        /// Stored exactly as given. Nothing in this class builds it from the field lists below.
        /// </summary>
        private string mstr_SQL = "";
        [WC_DataStructure(true)]
        public string SQL
        {
            get { return mstr_SQL; }
            set { mstr_SQL = value; this.OnPropertyChanged(new PropertyChangedEventArgs("SQL")); }
        }


        private string mstr_XMLDefinition = "";
        [WC_DataStructure(true)]
        public string XMLDefinition
        {
            get { return mstr_XMLDefinition; }
            set { mstr_XMLDefinition = value; this.OnPropertyChanged(new PropertyChangedEventArgs("XMLDefinition")); }
        }

        /// <summary>
        /// DateTime.Today is read when the instance is built, so the default is that day's date
        /// with a midnight time, not the moment of the last save.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateCreated
        {
            get { return mdte_DateCreated; }
            set { mdte_DateCreated = value; this.OnPropertyChanged(new PropertyChangedEventArgs("DateCreated")); }
        }


        /// <summary>
        /// Has the same midnight-of-creation default as DateCreated and is not updated when other
        /// properties change.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        [WC_DataStructure(true)]
        public DateTime DateChanged
        {
            get { return mdte_DateChanged; }
            set { mdte_DateChanged = value; this.OnPropertyChanged(new PropertyChangedEventArgs("DateChanged")); }
        }



        private string mstr_ChangedBy = "";
        [WC_DataStructure(true)]
        public string ChangedBy
        {
            get { return mstr_ChangedBy; }
            set { mstr_ChangedBy = value; this.OnPropertyChanged(new PropertyChangedEventArgs("ChangedBy")); }
        }


        private string mstr_FromTableView = "";
        [WC_DataStructure(true)]
        public string FromTableView
        {
            get { return mstr_FromTableView; }
            set { mstr_FromTableView = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FromTableView")); }
        }

        /// <summary>
        /// Only a stored flag. Nothing in this class acts on it.
        /// </summary>
        private bool mbol_IsRawSQL = false;
        [WC_DataStructure(true)]
        public bool IsRawSQL
        {
            get { return mbol_IsRawSQL; }
            set { mbol_IsRawSQL = value; this.OnPropertyChanged(new PropertyChangedEventArgs("IsRawSQL")); }
        }

        private int mint_JobID = 0;
        [WC_DataStructure(true)]
        public int JobID
        {
            get { return mint_JobID; }
            // A positive value sets HasJobID to true. Zero or a negative value leaves HasJobID as
            // it was, so clearing the job needs HasJobID set to false separately. Both
            // notifications are raised on every set.
            set 
            { 
                mint_JobID = value;
                if (value > 0) { this.HasJobID = true; }
                this.OnPropertyChanged(new PropertyChangedEventArgs("JobID"));
                this.OnPropertyChanged(new PropertyChangedEventArgs("HasJobID"));
            }
        }

        /// <summary>
        /// Starts false and is changed only by its own setter or by a positive JobID.
        /// </summary>
        private Boolean mbol_HasJobID = false;
        public Boolean HasJobID
        {
            get { return mbol_HasJobID; }
            set { mbol_HasJobID = value; this.OnPropertyChanged(new PropertyChangedEventArgs("HasJobID")); }
        }



        /// <summary>
        /// A new empty WC_Job is created with each query, so Job is not null unless a caller
        /// assigns null. It is not tied to JobID here.
        /// </summary>
        private WC_Job mobj_Job= new WC_Job();
        public WC_Job Job
        {
            get { return mobj_Job; }
            set { mobj_Job = value; this.OnPropertyChanged(new PropertyChangedEventArgs("Job")); }
        }

        /// <summary>
        /// A new empty WC_User is created per query and is not tied to UserNum here.
        /// </summary>
        private WC_User mobj_User = new WC_User();
        public WC_User User
        {
            get { return mobj_User; }
            set { mobj_User = value; this.OnPropertyChanged(new PropertyChangedEventArgs("User")); }
        }


        /// <summary>
        /// Replacing the whole collection raises SelectFields. Adding or removing items in place
        /// raises no event from this class.
        /// </summary>
        private WC_ObservableCollection<WC_DataQueryField> mobj_SelectFields = new WC_ObservableCollection<WC_DataQueryField>();
        public WC_ObservableCollection<WC_DataQueryField> SelectFields
        {
            get { return mobj_SelectFields; }
            set { mobj_SelectFields = value; this.OnPropertyChanged(new PropertyChangedEventArgs("SelectFields")); }
        }


        /// <summary>
        /// Holds filter conditions as WC_DataQueryField items. Each item carries its own comparer,
        /// value, And/Or join and group number.
        /// </summary>
        private WC_ObservableCollection<WC_DataQueryField> mobj_FilterFields = new WC_ObservableCollection<WC_DataQueryField>();
        public WC_ObservableCollection<WC_DataQueryField> FilterFields
        {
            get { return mobj_FilterFields; }
            set { mobj_FilterFields = value; this.OnPropertyChanged(new PropertyChangedEventArgs("FilterFields")); }
        }

        /// <summary>
        /// Each item supplies its own sort direction.
        /// </summary>
        private WC_ObservableCollection<WC_DataQueryField> mobj_SortFields = new WC_ObservableCollection<WC_DataQueryField>();
        public WC_ObservableCollection<WC_DataQueryField> SortFields
        {
            get { return mobj_SortFields; }
            set { mobj_SortFields = value; this.OnPropertyChanged(new PropertyChangedEventArgs("SortFields")); }
        }
     


    }
}

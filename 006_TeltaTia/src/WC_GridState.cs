/*
 * Holds the layout of one column in one grid on one form for one user number: its field name,
 * position, size and sort settings. Every property stores its value in a private field and then
 * raises the inherited OnPropertyChanged with a PropertyChangedEventArgs carrying its own name.
 * Each property is also marked WC_DataStructure(true). No setter validates or relates values, so
 * nothing ties UserNum, FormName, GridName and FieldName together or checks sizes.
 */
using System.ComponentModel;

namespace TeltaTia
{
    public class WC_GridState : WC_DataStructureBase
    {
        #region Properties

        #region Primary key fields

        /// <summary>
        /// Only ID sits in the primary key region, yet it carries the same WC_DataStructure(true)
        /// attribute as every other property, so the attribute alone does not single out the key.
        /// </summary>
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
                OnPropertyChanged(new PropertyChangedEventArgs("ID"));
            }
        }

        #endregion

        [WC_DataStructure(true)]
        public int UserNum
        {
            get
            {
                return mint_UserNum;
            }
            set
            {
                mint_UserNum = value;
                OnPropertyChanged(new PropertyChangedEventArgs("UserNum"));
            }
        }

        [WC_DataStructure(true)]
        public string FormName
        {
            get
            {
                return mstr_FormName;
            }
            set
            {
                mstr_FormName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FormName"));
            }
        }

        [WC_DataStructure(true)]
        public string GridName
        {
            get
            {
                return mstr_GridName;
            }
            set
            {
                mstr_GridName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("GridName"));
            }
        }

        [WC_DataStructure(true)]
        public string FieldName
        {
            get
            {
                return mstr_FieldName;
            }
            set
            {
                mstr_FieldName = value;
                OnPropertyChanged(new PropertyChangedEventArgs("FieldName"));
            }
        }

        /// <summary>
        /// Takes any int, including negatives, and nothing here renumbers other columns when one
        /// changes.
        /// </summary>
        [WC_DataStructure(true)]
        public int VisibleIndex
        {
            get
            {
                return mint_VisibleIndex;
            }
            set
            {
                mint_VisibleIndex = value;
                OnPropertyChanged(new PropertyChangedEventArgs("VisibleIndex"));
            }
        }

        [WC_DataStructure(true)]
        public int Height
        {
            get
            {
                return mint_Height;
            }
            set
            {
                mint_Height = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Height"));
            }
        }

        [WC_DataStructure(true)]
        public int Width
        {
            get
            {
                return mint_Width;
            }
            set
            {
                mint_Width = value;
                OnPropertyChanged(new PropertyChangedEventArgs("Width"));
            }
        }

        /// <summary>
        /// A flag kept apart from SortDirection; setting it false leaves SortDirection unchanged,
        /// and no code here relates the two.
        /// </summary>
        [WC_DataStructure(true)]
        public bool SortColumn
        {
            get
            {
                return mbol_SortColumn;
            }
            set
            {
                mbol_SortColumn = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SortColumn"));
            }
        }

        /// <summary>
        /// Accepts any int with no range check, and a new instance starts at 0.
        /// </summary>
        [WC_DataStructure(true)]
        public int SortDirection
        {
            get
            {
                return mint_SortDirection;
            }
            set
            {
                mint_SortDirection = value;
                OnPropertyChanged(new PropertyChangedEventArgs("SortDirection"));
            }
        }


        #endregion

        #region Private fields

        /// <summary>
        /// Numbers start at 0 and strings empty, so a new instance has ID 0, zero width and height,
        /// and SortColumn false.
        /// </summary>
        private int mint_ID = 0;
        private int mint_UserNum = 0;
        private string mstr_FormName = "";
        private string mstr_GridName = "";
        private string mstr_FieldName = "";
        private int mint_VisibleIndex = 0;
        private int mint_Height = 0;
        private int mint_Width = 0;
        private bool mbol_SortColumn = false;
        private int mint_SortDirection = 0;

        #endregion

    }
}

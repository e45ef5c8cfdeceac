/*
 * Describes one entry of a directory listing as a bindable pair: its name and whether it is a
 * directory. Both setters store the value and report the change by property name.
 */
using System;

namespace TeltaTia
{
    public class WC_FTPItem : WC_DataStructureBase
    {
        private Boolean mobl_IsDirectory = false;
        private String mstr_ItemName = "";

        // *  *  *  * 
        //  PROPERTIES 
        // *  *  *  * 

        public Boolean IsDirectory
        {
            get { return mobl_IsDirectory; }
            set { 
                mobl_IsDirectory = value;
                OnPropertyChanged("IsDirectory");
            }
        }

        public String ItemName
        {
            get { return mstr_ItemName; }
            set { 
                mstr_ItemName = value;
                OnPropertyChanged("ItemName");
            }
        }

    }
}

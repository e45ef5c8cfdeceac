/*
 * Holds one department record as five properties, each backed by a private field with a default
 * and marked WC_DataStructure(true). Every setter stores the value and then calls
 * OnPropertyChanged with a PropertyChangedEventArgs naming that property, so listeners are told
 * only after the field holds the new value. Setters do not compare old and new values, so
 * assigning the same value again still raises the notification.
 */
using System;
using System.ComponentModel;
using Newtonsoft.Json;

namespace TeltaTia  {
	public class WC_Department : WC_DataStructureBase {

        private int mint_DepartmentID = 0;
        [WC_DataStructure((Boolean)true)]
        public int DepartmentID {
            get {
                return mint_DepartmentID;
            }
           set {
                this.mint_DepartmentID = value;
               OnPropertyChanged(new PropertyChangedEventArgs("DepartmentID"));	
            }
        }

        private string mstr_DepartmentCode ="";
        [WC_DataStructure((Boolean)true)]
        public string DepartmentCode {
            get {
                return mstr_DepartmentCode;
            }
           set {
                this.mstr_DepartmentCode = value;
               OnPropertyChanged(new PropertyChangedEventArgs("DepartmentCode"));	
            }
        }

        private string mstr_DepartmentDescr ="";
        [WC_DataStructure((Boolean)true)]
        public string DepartmentDescr {
            get {
                return mstr_DepartmentDescr;
            }
           set {
                this.mstr_DepartmentDescr = value;
               OnPropertyChanged(new PropertyChangedEventArgs("DepartmentDescr"));	
            }
        }

        /// <summary>
        /// DateTime.Today is read when the object is built, giving the local date at midnight; an
        /// object created late one day and saved the next keeps the earlier date.
        /// </summary>
        private DateTime mdte_DateCreated = DateTime.Today;
        [WC_DataStructure((Boolean)true)]
        public  DateTime DateCreated {
            get {
                return mdte_DateCreated;
            }
           set {
                this.mdte_DateCreated = value;
               OnPropertyChanged(new PropertyChangedEventArgs("DateCreated"));	
            }
        }

        /// <summary>
        /// Set on its own; nothing in this class updates it when other properties change.
        /// </summary>
        private DateTime mdte_DateChanged = DateTime.Today;
        [WC_DataStructure((Boolean)true)]
        public  DateTime DateChanged {
            get {
                return mdte_DateChanged;
            }
           set {
                this.mdte_DateChanged = value;
               OnPropertyChanged(new PropertyChangedEventArgs("DateChanged"));	
            }
        }

     }

}

/*
 * Holds a sub-department record with its own ID, name and description, tied to a parent through
 * DepartmentID. Each property is marked WC_DataStructure(true); its setter stores the value and
 * then calls OnPropertyChanged with a PropertyChangedEventArgs naming the property.
 */
using System;
using System.ComponentModel;
using Newtonsoft.Json;

namespace TeltaTia  {
	public class WC_SubDepartment : WC_DataStructureBase {

        private int mint_SubDepartmentID = 0;
        [WC_DataStructure((Boolean)true)]
        public int SubDepartmentID {
            get {
                return mint_SubDepartmentID;
            }
           set {
                this.mint_SubDepartmentID = value;
               OnPropertyChanged(new PropertyChangedEventArgs("SubDepartmentID"));	
            }
        }

        /// <summary>
        /// Refers to a department by ID only; the value is not checked against any department here,
        /// and it stays zero until assigned.
        /// </summary>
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

        private string mstr_SubDepartment ="";
        [WC_DataStructure((Boolean)true)]
        public string SubDepartment {
            get {
                return mstr_SubDepartment;
            }
           set {
                this.mstr_SubDepartment = value;
               OnPropertyChanged(new PropertyChangedEventArgs("SubDepartment"));	
            }
        }

        private string mstr_Descr ="";
        [WC_DataStructure((Boolean)true)]
        public string Descr {
            get {
                return mstr_Descr;
            }
           set {
                this.mstr_Descr = value;
               OnPropertyChanged(new PropertyChangedEventArgs("Descr"));	
            }
        }

     }

}

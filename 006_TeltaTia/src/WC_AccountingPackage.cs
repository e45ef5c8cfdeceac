/*
 * Holds the settings of one accounting package as a data object: identifiers, a name, an integer
 * package type and strings for two package-specific targets. Each flagged property stores its
 * value and passes its name to the base class's OnPropertyChanged. The nested
 * AccountingPackageType enum and the read-only PackageTypeDescription property turn the stored
 * integer into a named type without changing it.
 */
using System.Xml.Serialization;

namespace TeltaTia
{
    public class WC_AccountingPackage : WC_DataStructureBase
    {
        private int mint_AccountingPackageID = 0;
        private int mint_EntityID = 0;
        private string mstr_Name = "";
        private int mint_PackageType = 0;
        /// <summary>
        /// The QB_ and MDGP_ strings are independent fields, and nothing here clears one when
        /// PackageType selects the other, so both may hold values at once.
        /// </summary>
        private string mstr_QB_ApplicationDirectory = "";
        private string mstr_QB_CompanyFile = "";
        private string mstr_MDGP_ConnectionString = "";

        public WC_AccountingPackage()
        {

        }

        /// <summary>
        /// Member values equal the integers PackageType holds, so 0, 1 and 2 map one to one.
        /// </summary>
        public enum AccountingPackageType
        {
            None = 0,
            Quickbooks = 1,
            MicrosoftDynamicsGP = 2,
        }

        [WC_DataStructure(true)]
        public int AccountingPackageID
        {
            get
            {
                return mint_AccountingPackageID;
            }
            set
            {
                mint_AccountingPackageID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("AccountingPackageID"));
            }
        }
        [WC_DataStructure(true)]
        public int EntityID
        {
            get
            {
                return mint_EntityID;
            }
            set
            {
                mint_EntityID = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("EntityID"));
            }
        }
        [WC_DataStructure(true)]
        public string Name
        {
            get
            {
                return mstr_Name;
            }
            set
            {
                mstr_Name = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Name"));
            }
        }
        /// <summary>
        /// Stored as a raw int rather than the enum, so values outside 0 to 2 are accepted and
        /// kept.
        /// </summary>
        [WC_DataStructure(true)]
        public int PackageType
        {
            get
            {
                return mint_PackageType;
            }
            set
            {
                mint_PackageType = value;
                // Only PackageType is announced. PackageTypeDescription derives from it, but no
                // notification names it.
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("PackageType"));
            }
        }
        [WC_DataStructure(true)]
        public string QB_ApplicationDirectory
        {
            get
            {
                return mstr_QB_ApplicationDirectory;
            }
            set
            {
                mstr_QB_ApplicationDirectory = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("QB_ApplicationDirectory"));
            }
        }
        [WC_DataStructure(true)]
        public string QB_CompanyFile
        {
            get
            {
                return mstr_QB_CompanyFile;
            }
            set
            {
                mstr_QB_CompanyFile = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("QB_CompanyFile"));
            }
        }
        [WC_DataStructure(true)]
        public string MDGP_ConnectionString
        {
            get
            {
                return mstr_MDGP_ConnectionString;
            }
            set
            {
                mstr_MDGP_ConnectionString = value;
                this.OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("MDGP_ConnectionString"));
            }
        }

        /// <summary>
        /// Maps the stored integer to the enum: 1 gives Quickbooks, 2 gives MicrosoftDynamicsGP,
        /// and any other value, for example 0, 7 or -1, gives None. Unlike a direct cast, an
        /// unknown value never yields an undefined enum member. It has no setter and no
        /// WC_DataStructure attribute.
        /// </summary>
        public AccountingPackageType PackageTypeDescription
        {
            get
            {
                if (mint_PackageType == 1)
                {
                    return AccountingPackageType.Quickbooks;
                } else if (mint_PackageType == 2) {
                    return AccountingPackageType.MicrosoftDynamicsGP;
                } else {
                    return AccountingPackageType.None;
                }
            }

        }
    }
}

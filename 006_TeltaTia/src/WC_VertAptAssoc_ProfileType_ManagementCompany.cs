/*
 * Holds the management-company details of a profile: its own Id, the owning ProfileId, a unit
 * count for the portfolio, a flag beside that count and an identifier string. Each property is
 * marked WC_DataStructure(true), and its setter stores the value and then calls OnPropertyChanged
 * with the property's name.
 */
namespace TeltaTia
{
    /// <summary>
    /// Domain Entity for VertAptAssoc_ProfileType_ManagementCompany
    /// </summary>
    public class WC_VertAptAssoc_ProfileType_ManagementCompany : WC_DataStructureBase
    {
        int mint_Id = 0;
        [WC_DataStructure(true)]
        public int Id
        {
            get { return mint_Id; }
            set
            {
                mint_Id = value;
                OnPropertyChanged("Id");
            }
        }

        int mint_ProfileId = 0;
        [WC_DataStructure(true)]
        public int ProfileId
        {
            get { return mint_ProfileId; }
            set
            {
                mint_ProfileId = value;
                OnPropertyChanged("ProfileId");
            }
        }

        int mint_TotalUnitsInPortfolio = 0;
        [WC_DataStructure(true)]
        public int TotalUnitsInPortfolio
        {
            get { return mint_TotalUnitsInPortfolio; }
            set
            {
                mint_TotalUnitsInPortfolio = value;
                OnPropertyChanged("TotalUnitsInPortfolio");
            }
        }

        /// <summary>
        /// Only stored; setting it does not change TotalUnitsInPortfolio, and setting the count
        /// does not change this flag, so callers keep the two consistent.
        /// </summary>
        bool mbool_TotalUnitsInPortfolioOverridden = false;
        [WC_DataStructure(true)]
        public bool TotalUnitsInPortfolioOverridden
        {
            get { return mbool_TotalUnitsInPortfolioOverridden; }
            set
            {
                mbool_TotalUnitsInPortfolioOverridden = value;
                OnPropertyChanged("TotalUnitsInPortfolioOverridden");
            }
        }

        /// <summary>
        /// Starts as an empty string; no format is checked here.
        /// </summary>
        string mstr_VELVETIXId = "";
        [WC_DataStructure(true)]
        public string VELVETIXId
        {
            get { return mstr_VELVETIXId; }
            set
            {
                mstr_VELVETIXId = value;
                OnPropertyChanged("VELVETIXId");
            }
        }
    }
}

/*
 * Serves profile types at the default "ProfileTypes" route and hands out sub-clients for related
 * VertAptAssoc lookup and profile-link data. The HttpClient-based sub-clients share this client's
 * HttpClient and take the "ProfileTypes" prefix, so their routes nest under it. The last three are
 * WC_WebServiceClient types built with no arguments, and their hard-coded paths also begin with
 * "ProfileTypes/". Each property access builds a new client, so a caller that uses one repeatedly
 * can keep the instance.
 */
using TeltaTia;
using BelreNo;
using WelviNo;
using WC_VertAptAssoc_PropertyType = WelviNo.WC_VertAptAssoc_PropertyType;
using WC_VertAptAssoc_HousingType = WelviNo.WC_VertAptAssoc_HousingType;
using WC_VertAptAssoc_HousingCategoryType = WelviNo.WC_VertAptAssoc_HousingCategoryType;
using WC_VertAptAssoc_PropertyClassType = WelviNo.WC_VertAptAssoc_PropertyClassType;
using System.Net.Http;
using System.Net.Http.Headers;

namespace SyvaLio
{
    public class ProfileTypeClient : EntityClient<int, WC_ProfileType>
    {
        /// <summary>
        /// Only the sub-clients receive this prefix. This client is built with a null prefix, so
        /// its own routes stay unprefixed.
        /// </summary>
        private const string ROUTE_ENTITY_PREFIX = "ProfileTypes";

        public ProfileTypeClient(HttpClient httpClient)
            : base(httpClient, null)
        {
        }

        public VertAptAssoc_ProfileType_PropertyClient VertAptAssoc_ProfileType_Properties
        {
            get { return new VertAptAssoc_ProfileType_PropertyClient(HttpClient, ROUTE_ENTITY_PREFIX); }
        }
        
        public EntityClient<int, WC_VertAptAssoc_PropertyType> VertAptAssoc_PropertyTypes
        {
            // Default naming applies, so WC_VertAptAssoc_PropertyType maps to
            // "ProfileTypes/VertAptAssoc_PropertyTypes".
            get { return new EntityClient<int, WC_VertAptAssoc_PropertyType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public EntityClient<int, WC_VertAptAssoc_HousingType> VertAptAssoc_HousingTypes
        {
            get { return new EntityClient<int, WC_VertAptAssoc_HousingType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public EntityClient<int, WC_VertAptAssoc_HousingCategoryType> VertAptAssoc_HousingCategoryTypes
        {
            get { return new EntityClient<int, WC_VertAptAssoc_HousingCategoryType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public EntityClient<int, WC_VertAptAssoc_PropertyClassType> VertAptAssoc_PropertyClassTypes
        {
            get { return new EntityClient<int, WC_VertAptAssoc_PropertyClassType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

       
        public EntityClient<int, WC_VertAptAssoc_LocationClassType> VertAptAssoc_LocationClassTypes
        {
            get { return new EntityClient<int, WC_VertAptAssoc_LocationClassType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }
        
        public VertAptAssoc_ProfileType_OwnerClient VertAptAssoc_ProfileType_Owners
        {
            // The owner client keeps default naming, giving
            // "ProfileTypes/VertAptAssoc_ProfileType_Owners". The property and management-company
            // clients override it.
            get { return new VertAptAssoc_ProfileType_OwnerClient(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public EntityClient<int, WC_VertAptAssoc_OwnerStatusType> VertAptAssoc_OwnerStatusTypes
        {
            get { return new EntityClient<int, WC_VertAptAssoc_OwnerStatusType>(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public VertAptAssoc_ProfileType_ManagementCompanyClient VertAptAssoc_ProfileType_ManagementCompanies
        {
            get { return new VertAptAssoc_ProfileType_ManagementCompanyClient(HttpClient, ROUTE_ENTITY_PREFIX); }
        }

        public VertAptAssoc_ProfileType_IndividualClient VertAptAssoc_ProfileType_Individuals
        {
            // Built without this client's HttpClient or prefix; its paths are fixed in its own
            // methods.
            get { return new VertAptAssoc_ProfileType_IndividualClient(); }
        }

        public VertAptAssoc_ProfileDesignationClient VertAptAssoc_ProfileDesignations
        {
            get { return new VertAptAssoc_ProfileDesignationClient(); }
        }

        public VertAptAssoc_OtherAssociationsClient VertAptAssoc_OtherAssociations
        {
            get { return new VertAptAssoc_OtherAssociationsClient(); }
        }
    }
}

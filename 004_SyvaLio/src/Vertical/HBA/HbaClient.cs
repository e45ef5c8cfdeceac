/*
 * Talks to the service's Vertical/Hba routes for HBA profiles. It reads and upserts a profile by
 * id, searches profiles by date range with paging, reads code lookup lists, and reads or replaces
 * the transaction-type formulas. The Belbeto methods cover a change-export cycle: read pending
 * changes, then export them (GET lets the service choose the changes, POST sends chosen
 * transactions). After that, callers can read export history by profile or by batch, and list all
 * batches or just the last one. Profile reads and upserts reject ids of zero or less by throwing
 * locally, before any request is made.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Globalization;
using TeltaTia.Vertical.HBA;
using TeltaTia;

namespace SyvaLio.Vertical.HBA
{
    public class HbaClient : WC_WebServiceClient
    {
        #region Gets

        /// <summary>
        /// Request a specific HBAProfile entity from the SyvaTix service.
        /// </summary>        
        public WC_HBAProfile GetHbaProfile(int profileId)
        {
            // Ids of zero or below, such as 0 or -1, throw a plain Exception, so no request is
            // made.
            if (profileId > 0)
            {
                return Get<WC_HBAProfile>(string.Concat("Vertical/Hba/", profileId.ToString()));
            }
            else { throw new Exception("Entity must have a ProfileId > 0"); }
        }
        public WC_SearchResult<List<WC_HbaSearchResult>> SearchHbaProfiles(DateTime startDate, DateTime endDate, int pageNum, int pageSize)
        {            
            // Page values are formatted with the invariant culture. The dates use
            // ToShortDateString, which follows the current culture's short date pattern and drops
            // the time of day.
            WC_SearchResult<List<WC_HbaSearchResult>> result = Get<WC_SearchResult<List<WC_HbaSearchResult>>>("Vertical/Hba/Profiles?PageNumber=" + pageNum.ToString(CultureInfo.InvariantCulture) + 
                    "&PageSize=" + pageSize.ToString(CultureInfo.InvariantCulture) +
                    "&StartDate=" + startDate.ToShortDateString() +
                    "&EndDate=" + endDate.ToShortDateString());

            return result;
        }
        public WC_HbaBelbetoExportResult GetBelbetoProfileChanges()
        {
            WC_HbaBelbetoExportResult result = Get<WC_HbaBelbetoExportResult>(string.Concat("Vertical/Hba/Belbeto/Changes"));

            return result;
        }
        public string ExportBelbetoProfileChanges()
        {
            string result = Get<string>(string.Concat("Vertical/hba/Belbeto/Changes/Export"));

            return result;
        }
        /// <summary>
        /// Posts to the same route that GetBelbetoProfileChanges' export reads with GET, sending the
        /// chosen transactions instead of letting the service pick the pending changes.
        /// </summary>
        public string ExplicitExportBelbetoProfileChanges(IEnumerable<WC_HbaBelbetoExport> transactions) {
            string result = Post<IEnumerable<WC_HbaBelbetoExport>, string>(string.Concat("Vertical/Hba/Belbeto/Changes/Export"), transactions);

            return result;
        }
        public List<WC_HbaBelbetoExport> GetExportedBelbetoChangesByProfileId(int profileId)
        {
            // string.Concat receives one already-joined string, so the route is just
            // History/Profile/{profileId}. The batch variant below differs only in its Batch
            // segment.
            List<WC_HbaBelbetoExport> result = Get<List<WC_HbaBelbetoExport>>(string.Concat("Vertical/Hba/Belbeto/Changes/History/Profile/" + profileId.ToString()));

            return result;
        }
        public List<WC_HbaBelbetoExport> GetExportedBelbetoChangesByBatchId(int batchId)
        {
            List<WC_HbaBelbetoExport> result = Get<List<WC_HbaBelbetoExport>>(string.Concat("Vertical/Hba/Belbeto/Changes/History/Batch/" + batchId.ToString()));

            return result;
        }
        public List<WC_HbaBelbetoBatch> GetAllBelbetoBatches()
        {
            // Returns every batch the service lists. GetLastBelbetoBatch below reads a single
            // batch from its own route.
            List<WC_HbaBelbetoBatch> result = Get<List<WC_HbaBelbetoBatch>>(string.Concat("Vertical/Hba/Belbeto/Batches"));

            return result;
        }
        public WC_HbaBelbetoBatch GetLastBelbetoBatch() {
            WC_HbaBelbetoBatch result = Get<WC_HbaBelbetoBatch>(string.Concat("Vertical/Hba/Belbeto/LastBatch"));

            return result;
        }

        #endregion

        #region Puts

        /// <summary>
        /// Posts the whole profile to Vertical/Hba/{ProfileId} and returns the int the service
        /// sends back. A ProfileId of zero or less throws before the request. A null entity throws
        /// NullReferenceException when ProfileId is read.
        /// </summary>
        public int Upsert(WC_HBAProfile entity)
        {
            if (entity.ProfileId > 0)
            {
                return Post<WC_HBAProfile, int>(string.Concat("Vertical/Hba/", entity.ProfileId.ToString()), entity);
            }
            else
            {
                throw new Exception("Entity must have a ProfileId > 0");
            }
        }

        #endregion

        #region Lookups

        /// <summary>
        /// Each lookup returns a code list. GetBusinessActivities alone uses WC_HbaCodeString; the
        /// others use WC_HbaCodeInt.
        /// </summary>
        public IList<WC_HbaCodeInt> GetAddressTypes() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/AddressTypes");            
        }
        public IList<WC_HbaCodeString> GetBusinessActivities() {
            return Get<IList<WC_HbaCodeString>>("Vertical/Hba/BusinessActivities");            
        }
        public IList<WC_HbaCodeInt> GetDollarVolumes() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/DollarVolumes");            
        }
        public IList<WC_HbaCodeInt> GetMembershipStatuses() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/MembershipStatuses");            
        }
        public IList<WC_HbaCodeInt> GetMembershipTypes() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/MembershipTypes");            
        }
        public IList<WC_HbaCodeInt> GetNumberOfUnits() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/NumberOfUnits");            
        }
        public IList<WC_HbaCodeInt> GetTitles() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/Titles");            
        }
        public IList<WC_HbaCodeInt> GetTranTypes() {
            return Get<IList<WC_HbaCodeInt>>("Vertical/Hba/TransactionTypes");            
        }


        public IList<WC_HbaTranTypeFormula> GetAllTranTypeFormulas() {
            return Get<IList<WC_HbaTranTypeFormula>>("Vertical/Hba/TranTypeFormulas");
        }

        /// <summary>
        /// Sends the complete formula list in one Put to the same route that GetAllTranTypeFormulas
        /// reads.
        /// </summary>
        public void UpsertAllTranTypeFormulas(IList<WC_HbaTranTypeFormula> formulas) {
            Put<IList<WC_HbaTranTypeFormula>>("Vertical/Hba/TranTypeFormulas", formulas);
        }

        #endregion

    }
}

/*
 * Sends roll-call data to the service: person search criteria are posted to CQRollCall/Persons and
 * a set of advocates to CQRollCall/Advocates, each call returning the service's bool reply.
 */
using System.Collections.Generic;
using System.Linq;
using PersonSearchCriteriaDto = WelviNo.WC_PersonSearchCriteriaDto;
using AdvocateDto = WelviNo.WC_AdvocateDto;

namespace SyvaLio.CQRollCall
{
    public class WC_CQRollCallClient : WC_WebServiceClient
    {
        public bool UpdateRepresentatives(PersonSearchCriteriaDto search)
        {
            var url = $"CQRollCall/Persons";
            return Post<PersonSearchCriteriaDto, bool>(url, search);
        }

        public bool UploadProfiles(IEnumerable<AdvocateDto> advocates)
        {
            var url = $"CQRollCall/Advocates";
            // The sequence is turned into a List so the service receives a concrete list.
            return Post<List<AdvocateDto>, bool>(url, advocates.ToList());
        }
    }
}

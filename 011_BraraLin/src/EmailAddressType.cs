/*
 * Email address type row with a name and a description, plus a ProfileEmailAddresses collection
 * created as an empty HashSet so it is never null on a new instance.
 */
using BraraLin.Infrastructure;

namespace BraraLin
{
    using System.Collections.Generic;
    
    public partial class EmailAddressType : EntityBase
    {
        public EmailAddressType()
        {
            this.ProfileEmailAddresses = new HashSet<ProfileEmailAddress>();
        }
    
        public int EmailAddressTypeID { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
    
        public virtual ICollection<ProfileEmailAddress> ProfileEmailAddresses { get; set; }
    }
}

/*
 * Defines a contact type with no integer ID, holding the ContactType1 string and a description,
 * and lists the contacts of that type, starting empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class ContactType:EntityBase
    {
        public ContactType()
        {
            this.Contacts = new HashSet<Contact>();

        }

        public string ContactType1 { get; set; }
        public string Descr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<Contact> Contacts { get; set; }
    }
}

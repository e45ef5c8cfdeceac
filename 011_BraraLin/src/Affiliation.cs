/*
 * Represents one affiliation code with display settings, icon fields and flags. It gathers the
 * records that refer to it: profile links, committees, eCom_ItemAffCodes, entities, web content
 * codes and web inputs. The constructor fills all six collections with empty HashSets, so a new
 * instance can take children without null checks.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class Affiliation:EntityBase
    {
        public Affiliation()
        {
            this.AffProes = new HashSet<AffPro>();
            this.Committees = new HashSet<Committee>();
            this.eCom_ItemAffCodes = new HashSet<eCom_ItemAffCodes>();
            this.Entities = new HashSet<Entity>();
            this.WebContentAffCodes = new HashSet<WebContentAffCode>();
            this.WebInputs = new HashSet<WebInput>();

        }

        /// <summary>
        /// AffID is the numeric key and AffCode the text code; AffPro and Committee also carry an
        /// AffCode string.
        /// </summary>
        public int AffID { get; set; }
        public string AffCode { get; set; }
        public string Descr { get; set; }
        public Nullable<bool> PublicDisplay { get; set; }
        public string Icon { get; set; }
        public Nullable<int> AffCodeTypeID { get; set; }
        public string IconText { get; set; }
        public string IconURL { get; set; }
        /// <summary>
        /// These three flags are nullable, so null is a third state beside true and false.
        /// </summary>
        public Nullable<bool> ListIsAvailableOnWebsite { get; set; }
        public Nullable<bool> IsAffinity { get; set; }
        public Nullable<bool> IsEntity { get; set; }
    
        public virtual AffCodeType AffCodeType { get; set; }
        public virtual ICollection<AffPro> AffProes { get; set; }
        public virtual ICollection<Committee> Committees { get; set; }
        public virtual ICollection<eCom_ItemAffCodes> eCom_ItemAffCodes { get; set; }
        public virtual ICollection<Entity> Entities { get; set; }
        public virtual ICollection<WebContentAffCode> WebContentAffCodes { get; set; }
        public virtual ICollection<WebInput> WebInputs { get; set; }
    }
}

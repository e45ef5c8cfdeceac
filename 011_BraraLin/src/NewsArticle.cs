/*
 * Holds one news article with short and long text, its dates, a headline flag and its article
 * type.
 */
namespace BraraLin
{
    using System;
    
    public partial class NewsArticle : EntityBase
    {
        public int ArticleID { get; set; }
        public string ShortDescr { get; set; }
        public string LongDescr { get; set; }
        public Nullable<System.DateTime> ArticleDate { get; set; }
        /// <summary>
        /// The string value and the ArticleType1 reference are set independently; nothing here
        /// keeps them equal.
        /// </summary>
        public string ArticleType { get; set; }
        public Nullable<System.DateTime> StartDate { get; set; }
        public Nullable<System.DateTime> EndDate { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
        public Nullable<bool> Headline { get; set; }
    
        public virtual ArticleType ArticleType1 { get; set; }
    }
}

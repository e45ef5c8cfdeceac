/*
 * Describes a news article type with no integer ID property. It holds the ArticleType1 string, a
 * description and date stamps, and lists its news articles, starting empty.
 */
using System;
using System.Collections.Generic;

namespace BraraLin
{
    public class ArticleType:EntityBase
    {
        public ArticleType()
        {
            this.NewsArticles = new HashSet<NewsArticle>();

        }

        public string ArticleType1 { get; set; }
        public string ArticleTypeDescr { get; set; }
        public Nullable<System.DateTime> DateCreated { get; set; }
        public Nullable<System.DateTime> DateChanged { get; set; }
    
        public virtual ICollection<NewsArticle> NewsArticles { get; set; }
    }
}

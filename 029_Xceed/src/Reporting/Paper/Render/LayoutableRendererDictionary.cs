/*
 * A typed dictionary that maps one layoutable renderer to another, built on DictionaryBase. A key
 * that is missing reads as null, because the underlying Hashtable returns null for it.
 */
using System.Collections; 

namespace Xceed.Reporting.Paper.Render
{
  internal class LayoutableRendererDictionary : DictionaryBase
  {

    #region Public Properties

    public ILayoutableRenderer this[ ILayoutableRenderer key ]
    {
      get
      {
        return ( ILayoutableRenderer) Dictionary[ key ];
      }

      set
      {
        Dictionary[ key ] = value;
      }
    }

    #endregion
      
  }
}

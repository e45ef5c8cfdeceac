/*
 * A list of ILayoutableRenderer objects built on CollectionBase, with helpers for unique adds and
 * for ordered insertion by a comparer. The single-item methods skip null items, while the bulk
 * constructor and AddRange copy into InnerList as given.
 */
using System;

namespace Xceed.Reporting.Paper.Render
{
  internal class LayoutableRendererCollection : System.Collections.CollectionBase
  {
    public LayoutableRendererCollection() : base()
    {
    }

    public LayoutableRendererCollection(ILayoutableRenderer item) : base()
    {
      this.Add(item);
    }

    public LayoutableRendererCollection(System.Collections.ICollection items) : base()
    {
      this.InnerList.AddRange(items);
    }

    public bool IsEmpty
    {
      get
      { return this.Count <= 0; }
    }

    /// <summary>
    /// Returns the new index, or -1 when item is null and nothing is added.
    /// </summary>
    public int Add(ILayoutableRenderer item)
    {
      int result;
      if(item != null)
        result = this.List.Add(item);
      else
        result = -1;
      return result;
    }

    /// <summary>
    /// Returns -1 and adds nothing when item is null or already present by the list's equality
    /// test.
    /// </summary>
    public int AddUnique(ILayoutableRenderer item)
    {
      int result;
      if(item != null && !this.List.Contains(item))
        result = this.List.Add(item);
      else
        result = -1;
      return result;
    }

    /// <summary>
    /// Copies straight into InnerList, so null entries are not filtered out the way Add filters
    /// them.
    /// </summary>
    public void AddRange(System.Collections.ICollection items)
    {
      this.InnerList.AddRange(items);
    }

    public void Remove(ILayoutableRenderer item)
    {
      if(item != null)
        this.List.Remove(item);
    }

    public void Insert(
      int index,
      ILayoutableRenderer item
      )
    {
      if(item != null)
        this.List.Insert(index, item);
    }

    /// <summary>
    /// Assumes the list is already ordered by comparer. It scans from the end past every element
    /// greater than item and inserts after the last element that is not greater, so equal items
    /// keep their arrival order. Example: inserting 4 into [1, 3, 5] stops at 3 and goes to index
    /// 2. An empty list inserts at 0, and a null item returns Count - 1 without inserting.
    /// </summary>
    public int Insert(
      ILayoutableRenderer item,
      System.Collections.IComparer comparer
      )
    {
      int i = this.List.Count - 1;
      if(item != null)
      {
        for(; i >= 0 && comparer.Compare(item, this.List[i]) < 0; --i);
        ++i;
        this.List.Insert(i, item);
      }
      return i;
    }

    public virtual void Sort(System.Collections.IComparer comparer)
    {
      this.InnerList.Sort(comparer);
    }

    public virtual void Sort(
      int index,
      int count,
      System.Collections.IComparer comparer
      )
    {
      this.InnerList.Sort(index, count, comparer);
    }

    public ILayoutableRenderer this[int index]
    {
      get { return (ILayoutableRenderer) this.List[index]; }
      set { this.List[index] = value; }
    }

    public int IndexOf(ILayoutableRenderer item)
    {
      return this.List.IndexOf(item);
    }

    public int IndexOf(ILayoutable item)
    {
      return this.List.IndexOf(item);
    }

    public bool Contains(ILayoutableRenderer value)
    {
      return this.List.Contains(value);
    }

    public bool Contains(IRenderer value)
    {
      return this.List.Contains(value);
    }
  }
}

/*
 * Holds one revenue group record: its id, RevenueGroup text, description, ChangedBy, and created
 * and changed dates. Each property carries [WC_DataStructure(true)]. Its setter stores the value
 * and then passes a fully qualified System.ComponentModel.PropertyChangedEventArgs to the
 * inherited OnPropertyChanged, since this file imports only System.
 */
using System;

namespace TeltaTia
{

  public class WC_RevenueGroup : WC_DataStructureBase
  {

    private int mint_RevenueGroupID = 0;
    private string mstr_RevenueGroup = "";
    private string mstr_Descr = "";
    private string mstr_ChangedBy = "";
    /// <summary>
    /// Both dates take today's date when the object is built. DateChanged is not updated when other
    /// properties change, only when it is set directly.
    /// </summary>
    private DateTime mdte_DateCreated = DateTime.Today;
    private DateTime mdte_DateChanged = DateTime.Today;

    [WC_DataStructure(true)]
    public int RevenueGroupID
    {
      get
      {
        return (mint_RevenueGroupID);
      }
      set
      {
        mint_RevenueGroupID = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("RevenueGroupID"));
      }
    }

    /// <summary>
    /// A string name, distinct from the integer RevenueGroupID; setting one leaves the other
    /// unchanged.
    /// </summary>
    [WC_DataStructure(true)]
    public string RevenueGroup
    {
      get
      {
        return (mstr_RevenueGroup);
      }
      set
      {
        mstr_RevenueGroup = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("RevenueGroup"));
      }
    }

    [WC_DataStructure(true)]
    public string Descr
    {
      get
      {
        return (mstr_Descr);
      }
      set
      {
        mstr_Descr = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("Descr"));
      }
    }

    [WC_DataStructure(true)]
    public string ChangedBy
    {
      get
      {
        return (mstr_ChangedBy);
      }
      set
      {
        mstr_ChangedBy = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("ChangedBy"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime DateCreated
    {
      get
      {
        return (mdte_DateCreated);
      }
      set
      {
        mdte_DateCreated = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateCreated"));
      }
    }

    [WC_DataStructure(true)]
    public DateTime DateChanged
    {
      get
      {
        return (mdte_DateChanged);
      }
      set
      {
        mdte_DateChanged = value;
        OnPropertyChanged(new System.ComponentModel.PropertyChangedEventArgs("DateChanged"));
      }
    }

  }

}

/*
 * Holds the values of one optional revenue item as bindable properties: each setter writes its
 * private backing field and then hands the property's name to the inherited OnPropertyChanged. Two
 * members are derived rather than stored. OptOut reads and writes the same flag as OptIn,
 * inverted, and ActionDisplay turns the integer Action into a label. Backing fields get their
 * initial values when the object is built, so a new instance starts with zeros, empty strings,
 * false flags and today's date, whatever order the fields are declared in.
 */
using System;

namespace TeltaTia
{

  /// <summary>
  /// This class is used to populate a datagridview object with the payment items the user can select
  /// </summary>
  public class WC_OptionalRevenueItem : WC_DataStructureBase
  {

    /// <summary>
    /// Names the values that Action holds. Action itself is typed int, so this enum only names 0, 1
    /// and 2, and nothing in this class converts between the two.
    /// </summary>
    public enum WC_OptionalRevenueItemAction
    {
      NoAction = 0,
      Add = 1,
      /// <summary>
      /// Rebalance has no explicit value, so it takes 2, the number after Add; ActionDisplay relies
      /// on that number.
      /// </summary>
      Rebalance
    }

    private int mint_ID = 0;
    private int mint_ItemNum = 0;
    private string mstr_Descr = "";
    private double mdbl_FlatAmount = 0.0;
    private double mdbl_PercentOfLineItemAmount = 0.0;
    /// <summary>
    /// DateTime.Today is read when the instance is created, giving that date at midnight local
    /// time; mdte_DateChanged starts the same way.
    /// </summary>
    private DateTime mdte_DateCreated = DateTime.Today;
    private DateTime mdte_DateChanged = DateTime.Today;
    private string mstr_ChangedBy = "";
    private int mint_ItemNum_Optional = 0;
    private bool mbol_OptIn = false;
    /// <summary>
    /// Raw Action code; any int is accepted, including values outside the enum.
    /// </summary>
    private int mint_Action = 0;
    private bool mbol_ForceModification = false;
    private int mint_PaymentTypeID = 0;
    private string mstr_ParentRevenueItemDisplay = "";
    private string mstr_ChildRevenueItemDisplay = "";

    public int ID
    {
      get
      {
        return (mint_ID);
      }
      set
      {
        mint_ID = value;
        OnPropertyChanged("ID");
      }
    }

    public int ItemNum
    {
      get
      {
        return (mint_ItemNum);
      }
      set
      {
        mint_ItemNum = value;
        OnPropertyChanged("ItemNum");
      }
    }

    public string Descr
    {
      get
      {
        return (mstr_Descr);
      }
      set
      {
        mstr_Descr = value;
        OnPropertyChanged("Descr");
      }
    }

    public double FlatAmount
    {
      get
      {
        return (mdbl_FlatAmount);
      }
      set
      {
        mdbl_FlatAmount = value;
        OnPropertyChanged("FlatAmount");
      }
    }

    public double PercentOfLineItemAmount
    {
      get
      {
        return (mdbl_PercentOfLineItemAmount);
      }
      set
      {
        mdbl_PercentOfLineItemAmount = value;
        OnPropertyChanged("PercentOfLineItemAmount");
      }
    }

    public DateTime DateCreated
    {
      get
      {
        return (mdte_DateCreated);
      }
      set
      {
        mdte_DateCreated = value;
        OnPropertyChanged("DateCreated");
      }
    }

    public DateTime DateChanged
    {
      get
      {
        return (mdte_DateChanged);
      }
      set
      {
        mdte_DateChanged = value;
        OnPropertyChanged("DateChanged");
      }
    }

    public string ChangedBy
    {
      get
      {
        return (mstr_ChangedBy);
      }
      set
      {
        mstr_ChangedBy = value;
        OnPropertyChanged("ChangedBy");
      }
    }

    public int ItemNum_Optional
    {
      get
      {
        return (mint_ItemNum_Optional);
      }
      set
      {
        mint_ItemNum_Optional = value;
        OnPropertyChanged("ItemNum_Optional");
      }
    }

    public bool OptIn
    {
      get
      {
        return (mbol_OptIn);
      }
      set
      {
        mbol_OptIn = value;
        OnPropertyChanged("OptIn");
      }
    }

    /// <summary>
    /// Shows the OptIn flag from the other side and has no field of its own, so OptIn = true reads
    /// back as OptOut = false, and the reverse. Its setter passes only "OptOut" to
    /// OnPropertyChanged, while OptIn's setter passes only "OptIn".
    /// </summary>
    public bool OptOut
    {
      get
      {
        return !(mbol_OptIn);
      }
      set
      {
        mbol_OptIn = !value;
        OnPropertyChanged("OptOut");
      }
    }

    public int Action
    {
      get
      {
        return mint_Action;
      }
      set
      {
        mint_Action = value;
        OnPropertyChanged("Action");
      }
    }

    public int PaymentTypeID
    {
      get
      {
        return (mint_PaymentTypeID);
      }
      set
      {
        mint_PaymentTypeID = value;
        OnPropertyChanged("PaymentTypeID");
      }
    }

    public bool ForceModification
    {
      get
      {
        return (mbol_ForceModification);
      }
      set
      {
        mbol_ForceModification = value;
        OnPropertyChanged("ForceModification");
      }
    }

    /// <summary>
    /// Read-only label for the current Action, with no backing field. For example, Action = 2 gives
    /// "Rebalance", and Action = 7 falls to the default and gives "No Action", the same as 0.
    /// </summary>
    public string ActionDisplay
    {
      get
      {
        switch (mint_Action)
        {
          case 0:
            return ("No Action");
          case 1:
            return ("Add");
          case 2:
            return ("Rebalance");
          default:
            return ("No Action");
        }
      }
    }

    /// <summary>
    /// Unlike the properties above, this setter and ChildRevenueItemDisplay's store the string
    /// without calling OnPropertyChanged.
    /// </summary>
    public string ParentRevenueItemDisplay
    {
      get
      {
        return (mstr_ParentRevenueItemDisplay);
      }
      set
      {
        mstr_ParentRevenueItemDisplay = value;
      }
    }

    public string ChildRevenueItemDisplay
    {
      get
      {
        return (mstr_ChildRevenueItemDisplay);
      }
      set
      {
        mstr_ChildRevenueItemDisplay = value;
      }
    }

    public double ComputedAmount
    {
      get
      {
        return (mdbl_ComputedAmount);
      }
      set
      {
        mdbl_ComputedAmount = value;
        OnPropertyChanged("ComputedAmount");
      }
    }

    /// <summary>
    /// Declared after its property; field initializers run at construction whatever their position,
    /// so ComputedAmount still starts at 0.0.
    /// </summary>
    private double mdbl_ComputedAmount = 0.0;

    public bool IsOptional
    {
      get
      {
        return (mbol_IsOptional);
      }
      set
      {
        mbol_IsOptional = value;
        OnPropertyChanged("IsOptional");
      }
    }

    public bool IsHidden
    {
      get
      {
        return (mbol_IsHidden);
      }
      set
      {
        mbol_IsHidden = value;
        OnPropertyChanged("IsHidden");
      }
    }

    public bool IsCustomAmount
    {
      get
      {
        return (mbol_IsCustomAmount);
      }
      set
      {
        mbol_IsCustomAmount = value;
        OnPropertyChanged("IsCustomAmount");
      }
    }

    public bool UseLineItemApplyDate
    {
      get
      {
        return (mbol_UseLineItemApplyDate);
      }
      set
      {
        mbol_UseLineItemApplyDate = value;
        OnPropertyChanged("UseLineItemApplyDate");
      }
    }

    private bool mbol_IsOptional = false;
    private bool mbol_IsHidden = false;
    private bool mbol_IsCustomAmount = false;
    private bool mbol_UseLineItemApplyDate = false;

    public bool Inactive
    {
      get
      {
        return (mbol_Inactive);
      }
      set
      {
        mbol_Inactive = value;
        OnPropertyChanged("Inactive");
      }
    }

    private bool mbol_Inactive = false;

    /// <summary>
    /// Stored and reported like the other integers; nothing in this class checks it against Action
    /// or the Rebalance case.
    /// </summary>
    public int RebalanceAdjustmentTypeId
    {
      get
      {
        return (mint_RebalanceAdjustmentTypeId);
      }
      set
      {
        mint_RebalanceAdjustmentTypeId = value;
        OnPropertyChanged("RebalanceAdjustmentTypeId");
      }
    }

    private int mint_RebalanceAdjustmentTypeId = 0;
  }

}

using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;

namespace TeltaTia
{

  /// <summary>
  /// A single payment, with optional card details; the pay type can be forced to credit card by the
  /// card data it holds.
  /// </summary>
  public class WC_Payment : WC_DataStructureBase
  {

    private double mdbl_Amount = 0.0;
    private int mint_PaymentTypeID = 0;
    private int mint_ProfileID = 0;
    private DateTime mdte_PaymentDate = DateTime.Today;
    private string mstr_CheckNumber = "";
    private string mstr_Notes = "";
    private PayTypeEnum mobj_PayType = PayTypeEnum.Cash;
    /// <summary>
    /// A card transaction object always exists by default, so the PayType getter checks card data
    /// even on a plain cash payment.
    /// </summary>
    private WC_CreditCardTransaction mobj_CreditCardTransaction = new WC_CreditCardTransaction();
    private double mdbl_TaxAmount = 0.0;
    private double mdbl_NonTaxAmount = 0.0;

    /// <summary>
    /// Enum Values to handle PayTypes.  If you add to ths enum you need to make sure you
    /// change the get and set methods for the PayType
    /// </summary>
    public enum PayTypeEnum
    {
      Cash,
      Check,
      CreditCard
    }

    /// <summary>
    /// The Amount of the payment
    /// </summary>
    public double Amount
    {
      get
      {
        return (mdbl_Amount);
      }
      set
      {
        mdbl_Amount = value;
        // Keeps the card transaction amount equal to the payment amount, but only while the pay
        // type reads as credit card. Reading PayType here can itself switch the type, based on the
        // card data.
        if (PayType == PayTypeEnum.CreditCard)
        {
          if (CreditCardTransaction != null)
          {
            // Writes only when the values differ, so the transaction is not touched and raises no
            // change notice when nothing has changed.
            if (!(CreditCardTransaction.Amount == mdbl_Amount)) CreditCardTransaction.Amount = mdbl_Amount;
          }
        }
        OnPropertyChanged("Amount");
      }
    }

    public string DisplayAmount
    {
      get
      {
        // Formats with the current culture's currency, so 12.5 shows as "$12.50" under en-US.
        return (string.Format("{0:c}", Amount));
      }
    }

    /// <summary>
    /// the ID to define this as a cash, check, creditcard, etc.
    /// </summary>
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

    /// <summary>
    /// the profile the payment applies to (if one)
    /// </summary>
    public int ProfileID
    {
      get
      {
        return (mint_ProfileID);
      }
      set
      {
        mint_ProfileID = value;
        OnPropertyChanged("ProfileID");
      }
    }

    /// <summary>
    /// the date for the payment
    /// </summary>
    public DateTime PaymentDate
    {
      get
      {
        return (mdte_PaymentDate);
      }
      set
      {
        mdte_PaymentDate = value;
        OnPropertyChanged("PaymentDate");
      }
    }

    /// <summary>
    /// the number given to us for the payment
    /// </summary>
    public string CheckNumber
    {
      get
      {
        return (mstr_CheckNumber);
      }
      set
      {
        mstr_CheckNumber = value;
        OnPropertyChanged("CheckNumber");
      }
    }

    /// <summary>
    /// additional notes (usually refunds)
    /// </summary>
    public string Notes
    {
      get
      {
        return (mstr_Notes);
      }
      set
      {
        mstr_Notes = value;
        OnPropertyChanged("Notes");
      }
    }

    /// <summary>
    /// Indicates how the payment was made (from the enum)
    /// </summary>
    public PayTypeEnum PayType
    {
      get
      {
        if (CreditCardTransaction != null)
        {
          // Non-short-circuit OR, so CardNum.Trim() always runs and throws if CardNum is null.
          // Card data in any form makes the type credit card.
          if (!string.IsNullOrEmpty(CreditCardTransaction.CardNum.Trim()) |
              CreditCardTransaction.CardEncryptedANSIX9241 |
              CreditCardTransaction.CardEncryptedWC) mobj_PayType = PayTypeEnum.CreditCard;
        }

        return (mobj_PayType);
      }
      set
      {
        mobj_PayType = value;
        OnPropertyChanged("PayType");
      }
    }

    /// <summary>
    /// Used to store the credit card information
    /// </summary>
    public WC_CreditCardTransaction CreditCardTransaction
    {
      get
      {
        return (mobj_CreditCardTransaction);
      }
      set
      {
        mobj_CreditCardTransaction = value;
        OnPropertyChanged("CreditCardTransaction");
      }
    }

    public double TaxAmount
    {
      get
      {
        return (mdbl_TaxAmount);
      }
      set
      {
        mdbl_TaxAmount = value;
        OnPropertyChanged("TaxAmount");
      }
    }

    public double NonTaxAmount
    {
      get
      {
        return (mdbl_NonTaxAmount);
      }
      set
      {
        mdbl_NonTaxAmount = value;
        OnPropertyChanged("NonTaxAmount");
      }
    }

    public string TaxAmountDisplay
    {
      get
      {
        // Strings.Format with "c" gives the same culture currency text as DisplayAmount, for
        // example 3 shows as "$3.00" under en-US.
        return (Strings.Format(TaxAmount, "c"));
      }
    }

    public string NonTaxAmountDisplay
    {
      get
      {
        return (Strings.Format(NonTaxAmount, "c"));
      }
    }

    /// <summary>
    /// The list instance is handed out directly, so callers that add to it change this payment's
    /// settings; the setter raises no change notice.
    /// </summary>
    private List<WC_OptionalRevenueItemSetting> mlst_OptionalRevenueItemSettings = new List<WC_OptionalRevenueItemSetting>();
    public List<WC_OptionalRevenueItemSetting> OptionalRevenueItemSettings
    {
      get
      {
        return mlst_OptionalRevenueItemSettings;
      }
      set
      {
        mlst_OptionalRevenueItemSettings = value;
      }
    }
  }

}

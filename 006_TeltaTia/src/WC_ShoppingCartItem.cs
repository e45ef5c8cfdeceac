/*
 * Holds one shopping cart line: a name, description, base amount, discount settings, quantity and
 * a linked revenue item, and works out a discounted unit price and a rounded line total from them.
 * DiscountedAmount picks its base price as OriginalAmount when that is above zero, otherwise
 * RevenueItem.UnitPrice. Total builds on DiscountedAmount and falls back to the undiscounted price
 * when no discounted price results. Both are recomputed on every read, because nothing is cached.
 * Unlike the other classes here, its setters raise no change notifications.
 */
using System;

namespace TeltaTia
{
    [Serializable]
    public class WC_ShoppingCartItem : WC_DataStructureBase
    {
        private string mstr_Name = "";
        /// <summary>
        /// This should be the name of the revenue item
        /// </summary>
        public string Name
        {
            get { return mstr_Name; }
            set { mstr_Name = value; }
        }


        private string mstr_Descr = "";
        /// <summary>
        /// This should be the description of the revenue item
        /// </summary>
        public string Descr
        {
            get { return mstr_Descr; }
            set { mstr_Descr = value; }
        }


        /// <summary>
        /// When above zero, this replaces RevenueItem.UnitPrice as the base price in both
        /// DiscountedAmount and Total.
        /// </summary>
        private double mdbl_OriginalAmount = 0;

        public double OriginalAmount
        {
            get { return mdbl_OriginalAmount; }
            set { mdbl_OriginalAmount = value; }
        }


        /// <summary>
        /// A positive flat discount takes precedence: PercentDiscount is ignored whenever this is
        /// above zero, even if both are set.
        /// </summary>
        private double mdbl_FlatDiscount = 0;

        public double FlatDiscount
        {
            get { return mdbl_FlatDiscount; }
            set { mdbl_FlatDiscount = value; }
        }

        /// <summary>
        /// A percentage on a 0 to 100 scale, multiplied by .01 when applied; for example 25 on a
        /// base of 80 gives 80 - 80 * 25 * .01 = 60.
        /// </summary>
        private decimal mdec_PercentDiscount = 0;

        public decimal PercentDiscount
        {
            get { return mdec_PercentDiscount; }
            set { mdec_PercentDiscount = value; }
        }

        private int mint_Quantity = 0;

        public int Quantity
        {
            get { return mint_Quantity; }
            set { mint_Quantity = value; }
        }

        /// <summary>
        /// Read by both computed properties whenever OriginalAmount is zero or less, so in that
        /// case it must be assigned before either is read.
        /// </summary>
        private WC_RevenueItem mobj_RevenueItem;

        public WC_RevenueItem RevenueItem
        {
            get { return mobj_RevenueItem; }
            set { mobj_RevenueItem = value; }
        }

        /// <summary>
        /// Returns 0 when neither discount is positive or when neither base price is positive. For
        /// example, a flat discount of 10 on 49.99 gives 39.99. Results are rounded to two places
        /// with midpoint values going away from zero, so 0.125 becomes 0.13.
        /// </summary>
        public double DiscountedAmount
        {
            get
            {
                double dbl = 0;
                if (OriginalAmount > 0)
                {
                    if (FlatDiscount > 0)
                    {
                        dbl = Math.Round(OriginalAmount - FlatDiscount, 2, MidpointRounding.AwayFromZero);
                    }
                    else if (PercentDiscount > 0)
                    {
                        dbl = Math.Round(OriginalAmount - OriginalAmount * Convert.ToDouble(PercentDiscount) * .01, 2, MidpointRounding.AwayFromZero);
                    }
                }
                else if (RevenueItem.UnitPrice > 0)
                {
                    if (FlatDiscount > 0)
                    {
                        dbl = Math.Round(RevenueItem.UnitPrice - FlatDiscount, 2, MidpointRounding.AwayFromZero);
                    }
                    else if (PercentDiscount > 0)
                    {
                        dbl = Math.Round(RevenueItem.UnitPrice - RevenueItem.UnitPrice * Convert.ToDouble(PercentDiscount) * .01, 2, MidpointRounding.AwayFromZero);
                    }
                }
                return dbl;
            }
           
        }

        public double Total
        {
            get
            {
                double dbl = 0;
                // A zero DiscountedAmount means no discount was applied, so the branches below
                // fall back to OriginalAmount and then to the revenue item's unit price.
                if (DiscountedAmount > 0)
                {
                    // For example, a discounted price of 39.99 with Quantity 3 gives 119.97; a
                    // Quantity of 0 gives 0.
                    dbl = Math.Round(DiscountedAmount * Quantity, 2, MidpointRounding.AwayFromZero);
                }
                else if (OriginalAmount > 0)
                {
                    dbl = Math.Round(OriginalAmount * Quantity, 2, MidpointRounding.AwayFromZero);
                }
                else
                {
                    dbl = Math.Round(RevenueItem.UnitPrice * Quantity, 2, MidpointRounding.AwayFromZero);
                }
                return dbl;
            }
        }
    }
}

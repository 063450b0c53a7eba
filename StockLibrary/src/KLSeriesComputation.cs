/*
 * Computes stock indicators over a list of KLinfo bars that is sorted in time order. Results are
 * written into each bar's fields in place, and the same list is returned. MA and VOLMA use running
 * window sums. MACD, RSI and KDJ are recursive smoothings that read the previous bar's stored
 * results. Because of that, those three expect the bar at index i to carry KID i+1, starting from
 * 1. The methods are independent of each other and can be called in any order.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace StockLibrary
{
    /// <summary>
    /// One bar's prices and volume, plus the indicator results that the computation classes write
    /// back into it.
    /// </summary>
    public class KLinfo
    {
        /// <summary>
        /// One-based position of the bar in the list. MACD indexes the list with KID-2, and
        /// GetMinMaxPrice selects its window by KID, so KID must equal the list index plus one.
        /// </summary>
        public Int32 KID;
        public string date;
        public string time;
        public double OpenPrice;
        public double HighPrice;
        public double LowPrice;
        public double ClosePrice;
        public double Vol;

        /// <summary>
        /// Simple moving averages of ClosePrice over the three windows passed to ComputationMA.
        /// Bars before a full window are left untouched.
        /// </summary>
        public double MA1;
        public double MA2;
        public double MA3;

        public double VOLMA1;
        public double VOLMA2;
        public double VOLMA3;

        /// <summary>
        /// MACD intermediates are kept on each bar so that the next bar can continue the recursion
        /// from them.
        /// </summary>
        public double Ema12Value;
        public double Ema26Value;
        public double DifValue;
        public double DeaValue;
        public double MacdValue;

        public double RSI1;
        public double RSI2;
        public double RSI3;

        /// <summary>
        /// Smoothed absolute close-to-close change for each RSI period, used as the denominator.
        /// </summary>
        public double RSI1ABSEma;
        public double RSI2ABSEma;
        public double RSI3ABSEma;

        /// <summary>
        /// Smoothed upward change for each RSI period, used as the numerator.
        /// </summary>
        public double RSI1MaxEma;
        public double RSI2MaxEma;
        public double RSI3MaxEma;

        /// <summary>
        /// Lowest LowPrice and highest HighPrice over the KDJ window ending at this bar, set by
        /// GetMinMaxPrice.
        /// </summary>
        public double MaxPrice;
        public double MinPrice;

        public double Dvalue;
        public double Jvalue;
        public double Kvalue;
        public double RSV;
    }

    public class MA
    {
        /// <summary>
        /// Keeps one running sum per window, so each bar costs constant work. For example, with
        /// N1=5, bars 0-3 only accumulate, bar 4 gets the mean of closes 0-4, and bar 5 adds close
        /// 5 and drops close 0.
        /// </summary>
        public static List<KLinfo> ComputationMA(Int32 N1, Int32 N2, Int32 N3, List<KLinfo> KLStocklist)
        {
            double tempValue1 = 0;
            double tempValue2 = 0;
            double tempValue3 = 0;

            for (int i = 0; i < KLStocklist.Count; i++)
            {
                #region 5日均线
                if (i < N1 - 1)
                {
                    tempValue1 = tempValue1 + KLStocklist[i].ClosePrice;
                }
                else if (i == N1 - 1)
                {
                    tempValue1 = tempValue1 + KLStocklist[i].ClosePrice;
                    KLStocklist[i].MA1 = tempValue1 / N1;
                }
                else
                {
                    // Once the window is full, the close that has just left the window is
                    // subtracted, which keeps the sum at exactly N1 values.
                    tempValue1 = tempValue1 + KLStocklist[i].ClosePrice - KLStocklist[i - N1].ClosePrice;
                    KLStocklist[i].MA1 = tempValue1 / N1;
                }
                #endregion

                #region 10日均线
                if (i < N2 - 1)
                {
                    tempValue2 = tempValue2 + KLStocklist[i].ClosePrice;
                }
                else if (i == N2 - 1)
                {
                    tempValue2 = tempValue2 + KLStocklist[i].ClosePrice;
                    KLStocklist[i].MA2 = tempValue2 / N2;
                }
                else
                {
                    tempValue2 = tempValue2 + KLStocklist[i].ClosePrice - KLStocklist[i - N2].ClosePrice;
                    KLStocklist[i].MA2 = tempValue2 / N2;
                }
                #endregion

                #region 20日均线
                if (i < N3 - 1)
                {
                    tempValue3 = tempValue3 + KLStocklist[i].ClosePrice;
                }
                else if (i == N3 - 1)
                {
                    tempValue3 = tempValue3 + KLStocklist[i].ClosePrice;
                    KLStocklist[i].MA3 = tempValue3 / N3;
                }
                else
                {
                    tempValue3 = tempValue3 + KLStocklist[i].ClosePrice - KLStocklist[i - N3].ClosePrice;
                    KLStocklist[i].MA3 = tempValue3 / N3;
                }
                #endregion
            }
            return KLStocklist;
        }
    }


    public class VOLMA
    {
        /// <summary>
        /// Volume moving averages over N1 and N2 bars. Bars before a full window get VOLMA set
        /// to 0.
        /// </summary>
        public static List<KLinfo> ComputationVOLMA(Int32 N1, Int32 N2, List<KLinfo> KLStocklist)
        {
            double tempValue1 = 0;
            double tempValue2 = 0;

            for (int i = 0; i < KLStocklist.Count; i++)
            {
                #region 5日均线
                if (i < N1 - 1)
                {
                    tempValue1 = tempValue1 + KLStocklist[i].Vol;
                    KLStocklist[i].VOLMA1 = 0;
                }
                else if (i == N1 - 1)
                {
                    tempValue1 = tempValue1 + KLStocklist[i].Vol;
                    KLStocklist[i].VOLMA1 = tempValue1 / N1;
                }
                else
                {
                    // Same sliding window as in MA, applied to Vol instead of ClosePrice.
                    tempValue1 = tempValue1 + KLStocklist[i].Vol - KLStocklist[i - N1].Vol;
                    KLStocklist[i].VOLMA1 = tempValue1 / N1;
                }
                #endregion

                #region 10日均线
                if (i < N2 - 1)
                {
                    tempValue2 = tempValue2 + KLStocklist[i].Vol;
                    KLStocklist[i].VOLMA2 = 0;
                }
                else if (i == N2 - 1)
                {
                    tempValue2 = tempValue2 + KLStocklist[i].Vol;
                    KLStocklist[i].VOLMA2 = tempValue2 / N2;
                }
                else
                {
                    tempValue2 = tempValue2 + KLStocklist[i].Vol - KLStocklist[i - N2].Vol;
                    KLStocklist[i].VOLMA2 = tempValue2 / N2;
                }
                #endregion
            }
            return KLStocklist;
        }
    }

    public class MACD
    {
        /// <summary>
        /// The first bar (KID 1) seeds both EMAs with its close, which makes its DIF, DEA and MACD
        /// all zero. Every later bar extends the EMAs from the bar at index KID-2, which is the
        /// previous bar when KID equals index plus one.
        /// </summary>
        public static List<KLinfo> ComputationMACD2(Int32 SHORT, Int32 LONG, Int32 M, List<KLinfo> KLStocklist)
        {
            for (int i = 0; i < KLStocklist.Count; i++)
            {
                if (KLStocklist[i].KID == 1)
                {
                    KLStocklist[i].Ema12Value = KLStocklist[i].ClosePrice;
                    KLStocklist[i].Ema26Value = KLStocklist[i].ClosePrice;
                    KLStocklist[i].DifValue = KLStocklist[i].Ema12Value - KLStocklist[i].Ema26Value;
                    KLStocklist[i].DeaValue = KLStocklist[i].DifValue;
                    KLStocklist[i].MacdValue = 2 * (KLStocklist[i].DifValue - KLStocklist[i].DeaValue);
                }
                else
                {
                    // Uses the EMA weight 2/(N+1). For example, with SHORT=12 the value is
                    // (2*close + 11*previous)/13.
                    KLStocklist[i].Ema12Value = ((2 * KLStocklist[i].ClosePrice) + ((SHORT - 1) * KLStocklist[KLStocklist[i].KID - 2].Ema12Value)) / (SHORT + 1);
                    KLStocklist[i].Ema26Value = ((2 * KLStocklist[i].ClosePrice) + ((LONG - 1) * KLStocklist[KLStocklist[i].KID - 2].Ema26Value)) / (LONG + 1);
                    KLStocklist[i].DifValue = KLStocklist[i].Ema12Value - KLStocklist[i].Ema26Value;
                    // DEA is an M-period EMA of DIF, and MacdValue is twice the gap between DIF
                    // and DEA.
                    KLStocklist[i].DeaValue = (2 * KLStocklist[i].DifValue + (M - 1) * KLStocklist[KLStocklist[i].KID - 2].DeaValue) / (M + 1);
                    KLStocklist[i].MacdValue = 2 * (KLStocklist[i].DifValue - KLStocklist[i].DeaValue);
                }
            }
            return KLStocklist;
        }
    }


    public class RSI
    {
        /// <summary>
        /// Each period keeps two smoothings of the close change from the previous bar: the gain
        /// only and the absolute change. RSI is their ratio times 100. The first bar has no
        /// previous close, so it is set to zero, and the code assumes that bar is at index 0.
        /// </summary>
        public static List<KLinfo> ComputationRSI(Int32 N1, Int32 N2, Int32 N3, List<KLinfo> KLStocklist)
        {
            for (int i = 0; i < KLStocklist.Count; i++)
            {
                double tempResult1 = 0;
                double tempResult2 = 0;
                double tempResult3 = 0;
                if (KLStocklist[i].KID == 1)
                {
                    KLStocklist[i].RSI1 = 0;
                    KLStocklist[i].RSI2 = 0;
                    KLStocklist[i].RSI3 = 0;
                    KLStocklist[i].RSI1ABSEma = 0;
                    KLStocklist[i].RSI1ABSEma = 0;
                    KLStocklist[i].RSI2ABSEma = 0;
                    KLStocklist[i].RSI2ABSEma = 0;
                    KLStocklist[i].RSI3ABSEma = 0;
                    KLStocklist[i].RSI3ABSEma = 0;

                }
                else
                {
                    // The gain is clipped at zero, so a falling bar adds nothing to the numerator
                    // but still adds its size to the denominator.
                    double maxValue = Math.Max(0, KLStocklist[i].ClosePrice - KLStocklist[i - 1].ClosePrice);
                    double absValue = Math.Abs(KLStocklist[i].ClosePrice - KLStocklist[i - 1].ClosePrice);

                    // Uses the weight 1/N. For example, with N1=6, a rise of 2 after a previous
                    // average of 0 gives 2/6 for both averages, which makes RSI1 equal to 100.
                    KLStocklist[i].RSI1MaxEma = (maxValue + (N1 - 1) * KLStocklist[i - 1].RSI1MaxEma) / (N1);
                    KLStocklist[i].RSI1ABSEma = (absValue + (N1 - 1) * KLStocklist[i - 1].RSI1ABSEma) / (N1);

                    KLStocklist[i].RSI2MaxEma = (maxValue + (N2 - 1) * KLStocklist[i - 1].RSI2MaxEma) / (N2);
                    KLStocklist[i].RSI2ABSEma = (absValue + (N2 - 1) * KLStocklist[i - 1].RSI2ABSEma) / (N2);

                    KLStocklist[i].RSI3MaxEma = (maxValue + (N3 - 1) * KLStocklist[i - 1].RSI3MaxEma) / (N3);
                    KLStocklist[i].RSI3ABSEma = (absValue + (N3 - 1) * KLStocklist[i - 1].RSI3ABSEma) / (N3);

                    // A flat run leaves the absolute average at 0, and then RSI stays 0 instead of
                    // dividing by zero.
                    if (KLStocklist[i].RSI1ABSEma != 0)
                        tempResult1 = KLStocklist[i].RSI1MaxEma / KLStocklist[i].RSI1ABSEma * 100;
                    KLStocklist[i].RSI1 = tempResult1;
                    if (KLStocklist[i].RSI2ABSEma != 0)
                        tempResult2 = KLStocklist[i].RSI2MaxEma / KLStocklist[i].RSI2ABSEma * 100;
                    KLStocklist[i].RSI2 = tempResult2;
                    if (KLStocklist[i].RSI3ABSEma != 0)
                        tempResult3 = KLStocklist[i].RSI3MaxEma / KLStocklist[i].RSI3ABSEma * 100;
                    KLStocklist[i].RSI3 = tempResult3;
                }
            }

            return KLStocklist;
        }
    }


    public class KDJ
    {

        /// <summary>
        /// For each bar, finds the high-low range of the last N bars and computes RSV, which is
        /// where the close sits in that range on a scale of 0-100. K smooths RSV with weight 1/M1,
        /// D smooths K with weight 1/M2, and J is 3K-2D. For example, high 12, low 8 and close 11
        /// give RSV 75. With M1=3 and a previous K of 50, K is (75+100)/3, about 58.3.
        /// </summary>
        public static List<KLinfo> ComputationKDJ(int N, int M1, int M2, List<KLinfo> KLStocklist)
        {
            for (int i = 0; i < KLStocklist.Count; i++ )
            {
                double tempRSV = 0;
                double tempK = 0;
                double tempD = 0;
                double tempJ = 0;
                // Passes the one-based position, which GetMinMaxPrice turns back into the index i
                // to store MaxPrice and MinPrice on this bar.
                GetMinMaxPrice(i + 1, N, KLStocklist);
                // A window without range, such as a one-price bar, leaves RSV at 0 instead of
                // dividing.
                if (KLStocklist[i].MaxPrice != KLStocklist[i].MinPrice)
                    tempRSV = (KLStocklist[i].ClosePrice - KLStocklist[i].MinPrice) / (KLStocklist[i].MaxPrice - KLStocklist[i].MinPrice) * 100;
                // The first bar has no previous K or D, so K and D both equal RSV and J equals
                // RSV.
                if (KLStocklist[i].KID == 1)
                {
                    tempK = (1 * tempRSV + 0) / 1;
                    tempD = (1 * tempK + 0) / 1;
                    tempJ = 3 * tempK - 2 * tempD;
                }
                else
                {
                    // Reads the previous bar's stored K and D. Those stored values are already
                    // clamped, so the clamping below feeds into later bars. On the same bar, D
                    // uses the unclamped tempK.
                    tempK = (1 * tempRSV + (M1-1) * KLStocklist[i - 1].Kvalue) / M1;
                    tempD = (1 * tempK + (M2-1) * KLStocklist[i - 1].Dvalue) / M2;
                    tempJ = 3 * tempK - 2 * tempD;
                }
                KLStocklist[i].RSV = tempRSV;
                KLStocklist[i].Kvalue = tempK;
                KLStocklist[i].Dvalue = tempD;
                KLStocklist[i].Jvalue = tempJ;
                // J can leave 0-100 even when K and D stay inside it, for example K=90 and D=40
                // give J=190. All three stored values are clamped to that range.
                if(tempK<0)
                    KLStocklist[i].Kvalue = 0;
                if(tempK>100)
                    KLStocklist[i].Kvalue = 100;
                if(tempD<0)
                    KLStocklist[i].Dvalue = 0;
                if(tempD>100)
                    KLStocklist[i].Dvalue = 100;
                if(tempJ<0)
                    KLStocklist[i].Jvalue = 0;
                if(tempJ>100)
                    KLStocklist[i].Jvalue = 100;
            }
            return KLStocklist;
        }

        /// <summary>
        /// Selects the bars whose KID lies in (Index-N, Index], with the lower bound floored at 0.
        /// For example, Index=3 and N=9 give KIDs 1-3. Every bar in the list is scanned on each
        /// call.
        /// </summary>
        public static void GetMinMaxPrice(int Index, int N, List<KLinfo> KLStocklist)
        {
            var range = KLStocklist.Where(n => n.KID <= Index && n.KID > ((Index - N) < 0 ? 0 : (Index - N)));
            // If no bar matches, MinPrice and MaxPrice keep whatever values they already had.
            if (range.Count() != 0)
            {
                KLStocklist[Index - 1].MinPrice = range.Min(n => n.LowPrice);
                KLStocklist[Index - 1].MaxPrice = range.Max(n => n.HighPrice);
            }
        }
    }




}

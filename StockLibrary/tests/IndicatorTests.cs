using System.Collections.Generic;
using System.Linq;
using StockLibrary;
using Xunit;

public class IndicatorTests
{
    // Bars numbered from KID 1 in list order, as the replay window reads them.
    static List<KLinfo> Bars(params double[] closes)
    {
        return closes.Select((c, i) => new KLinfo { KID = i + 1, ClosePrice = c, OpenPrice = c, HighPrice = c + 1, LowPrice = c - 1, Vol = 10 * c }).ToList();
    }

    [Fact]
    public void MovingAverageSlidesAndLeavesBarsBeforeAFullWindowUntouched()
    {
        var bars = Bars(1, 2, 3, 4, 5, 6);
        bars[1].MA1 = 99;
        MA.ComputationMA(3, 2, 6, bars);
        Assert.Equal(new double[] { 0, 99, 2, 3, 4, 5 }, bars.Select(b => b.MA1));
        Assert.Equal(5.5, bars[5].MA2);
        Assert.Equal(3.5, bars[5].MA3);
        Assert.Equal(0, bars[4].MA3);
    }

    [Fact]
    public void VolumeAverageIsZeroBeforeAFullWindow()
    {
        var bars = Bars(1, 2, 3, 4);
        bars[1].VOLMA1 = 99;
        VOLMA.ComputationVOLMA(3, 4, bars);
        Assert.Equal(new double[] { 0, 0, 20, 30 }, bars.Select(b => b.VOLMA1));
        Assert.Equal(new double[] { 0, 0, 0, 25 }, bars.Select(b => b.VOLMA2));
    }

    [Fact]
    public void MacdStartsAtZeroOnTheFirstBarThenSmoothsWithTwoOverNPlusOne()
    {
        var bars = Bars(13, 10);
        MACD.ComputationMACD2(12, 26, 9, bars);
        Assert.Equal(new double[] { 13, 13, 0, 0, 0 }, new[] { bars[0].Ema12Value, bars[0].Ema26Value, bars[0].DifValue, bars[0].DeaValue, bars[0].MacdValue });
        Assert.Equal((2 * 10 + 11 * 13) / 13.0, bars[1].Ema12Value, 10);
        Assert.Equal((2 * 10 + 25 * 13) / 27.0, bars[1].Ema26Value, 10);
        Assert.Equal(bars[1].Ema12Value - bars[1].Ema26Value, bars[1].DifValue, 10);
        Assert.Equal(2 * bars[1].DifValue / 10, bars[1].DeaValue, 10);
        Assert.Equal(2 * (bars[1].DifValue - bars[1].DeaValue), bars[1].MacdValue, 10);
    }

    [Fact]
    public void RsiIsZeroOnTheFirstBarAndOnFlatClosesAndSmoothsRisesOverAllMoves()
    {
        var flat = Bars(5, 5, 5);
        RSI.ComputationRSI(6, 12, 24, flat);
        Assert.All(flat, b => Assert.Equal(0, b.RSI1));

        var bars = Bars(10, 11, 13, 12);
        RSI.ComputationRSI(6, 12, 24, bars);
        Assert.Equal(0, bars[0].RSI1);
        Assert.Equal(100, bars[2].RSI1, 10);
        Assert.Equal((2 + 5 * (1 / 6.0)) / 6, bars[2].RSI1MaxEma, 10);
        Assert.Equal(bars[3].RSI1MaxEma / bars[3].RSI1ABSEma * 100, bars[3].RSI1, 10);
        Assert.True(bars[3].RSI1 < 100 && bars[3].RSI2 < 100);
    }

    [Fact]
    public void KdjStartsFromRsvOverAWindowClippedAtTheFirstBarAndClampsStoredValues()
    {
        var bars = Bars(10, 12, 14, 20);
        bars[1].HighPrice = 12;
        bars[2].HighPrice = 14;
        bars[3].LowPrice = 19.9;
        KDJ.ComputationKDJ(2, 3, 3, bars);
        // First bar: the window is the bar alone, high 11 and low 9, and K, D and J start at RSV.
        Assert.Equal(50, bars[0].RSV, 10);
        Assert.Equal(new double[] { 50, 50, 50 }, new[] { bars[0].Kvalue, bars[0].Dvalue, bars[0].Jvalue });
        // Bar 2 closes at the high of bars 1 and 2: RSV 100, K = (100 + 2*50)/3, D = (K + 2*50)/3.
        double k = (100 + 2 * 50) / 3.0, d = (k + 2 * 50) / 3.0;
        Assert.Equal(100, bars[1].RSV, 10);
        Assert.Equal(k, bars[1].Kvalue, 10);
        Assert.Equal(d, bars[1].Dvalue, 10);
        Assert.Equal(3 * k - 2 * d, bars[1].Jvalue, 10);
        // Bar 3 closes at the high again: J = 3K - 2D passes 100 and is stored as 100.
        Assert.True(bars[2].Kvalue < 100);
        Assert.Equal(100, bars[2].Jvalue);
        // Bar 4: the window is bars 3 and 4, low 13 and high 21.
        Assert.Equal(13, bars[3].MinPrice);
        Assert.Equal(21, bars[3].MaxPrice);
        Assert.Equal((20 - 13) / 8.0 * 100, bars[3].RSV, 10);

        // A one-price first bar and a flat stretch have no range: RSV is 0, not NaN.
        var flat = Bars(5, 5, 5);
        flat.ForEach(b => b.HighPrice = b.LowPrice = 5);
        KDJ.ComputationKDJ(2, 3, 3, flat);
        Assert.All(flat, b => Assert.Equal(new double[] { 0, 0, 0, 0 }, new[] { b.RSV, b.Kvalue, b.Dvalue, b.Jvalue }));
    }
}

Public Module Tradehistory
    ''' <summary>
    ''' One round trip in the replay window: the buy, then the sell that closes it.
    ''' </summary>
    Public Structure trade_tag
        Public T_size As Integer
        Public B_date As String
        Public B_price As Double
        Public B_KID As Integer
        Public B_fees As Double
        Public B_guohu As Double
        Public S_date As String
        Public S_price As Double
        Public S_KID As Integer
        Public S_fees As Double
        Public S_guohu As Double
        Public S_yinhua As Double
        Public T_gain As Double
        Public T_maxgain As Double
        Public T_mingain As Double
    End Structure
End Module

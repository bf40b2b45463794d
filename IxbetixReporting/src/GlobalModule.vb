Friend Module GlobalModule

    ''' <summary>
    ''' These delegates are called by the report code, e.g. OpenDataTable in
    ''' GenerateTransactionHistoryReport. They must be assigned before any report is generated.
    ''' </summary>
    Friend L As ReportHandling.LDelegate
    Friend Translate As ReportHandling.TranslateDelegate
    Friend OpenDataTable As ReportHandling.OpenDataTableDelegate
    Friend StandardMessage As ReportHandling.StandardMessageDelegate

    ''' <summary>
    ''' Value 5 is not used.
    ''' </summary>
    Friend Enum PaymentMode
        _0Later = 0
        _1Cash = 1
        _2Payment1 = 2
        _3Payment2 = 3
        _4WithdrawFromAccount = 4
        _6A2ZCard = 6
        _6A2ZCardExternal = 7
        _WebInterface = 8
    End Enum

    Friend Enum DepositTypes
        Standard = 0
        MoneyForTime = 1
    End Enum

End Module

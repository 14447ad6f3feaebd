' Vouchers: the systems that write them.
Public Class clsVoucher

    ' accTransactionHeader.SysID. The interest vouchers are 101 (clsCommon.VoucherHeaderField.Interest),
    ' the margin-interest rebates 100 and the notes 650; the back-due-date procedures read only SysID 101
    ' as interest posted, so a correction never counts as the end of an interest period.
    Public Enum VoucherSystemIDs
        InterestCorrection = 102
    End Enum

End Class

''' <summary>
''' Parses a fixed-width totals line into a count and an amount for regular transactions and for
''' refunds. Set RawTotalTran first, then call ParseTotalData.
''' </summary>
Public Class cTotalTran

  Property RawTotalTran As String
  Property TotalRegularTranCount As Integer
  Property TotalRegularTranAmount As Long

  Property TotalRefundTranCount As Integer
  Property TotalRefundTranAmount As Long

  Public Function ParseTotalData() As Integer
    Dim sTmpString As String

    ' The widths are 6 for the count and 12 for the amount, first for regular transactions and
    ' then for refunds at 18 and 24. A short line or a blank or non-numeric field throws, because
    ' nothing here catches it.
    sTmpString = RawTotalTran.Substring(0, 6).Trim
    TotalRegularTranCount = Convert.ToInt32(sTmpString)
    sTmpString = RawTotalTran.Substring(6, 12).Trim
    TotalRegularTranAmount = Convert.ToInt64(sTmpString)

    sTmpString = RawTotalTran.Substring(18, 6).Trim
    TotalRefundTranCount = Convert.ToInt32(sTmpString)
    sTmpString = RawTotalTran.Substring(24, 12).Trim
    TotalRefundTranAmount = Convert.ToInt64(sTmpString)

    Return 0
  End Function

End Class

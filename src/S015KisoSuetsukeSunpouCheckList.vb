' Warns that the input data could not be obtained and the calculation was stopped. It returns the
' DialogResult of an OK-only box with an exclamation icon.
Imports Gslsn08.Win.Forms

Public Class S015KisoSuetsukeSunpouCheckList
    Private Sub New()

    End Sub
    
    Public Shared Function MSG_NoGetInputDataCalcStop() As System.Windows.Forms.DialogResult
        Return MessageBoxCust.Show(
                                    "入力データを取得する事が出来なかった為、計算を続行できませんでした。",
                                    "入力データの取得失敗",
                                    System.Windows.Forms.MessageBoxButtons.OK,
                                    System.Windows.Forms.MessageBoxIcon.Exclamation)
    End Function

End Class

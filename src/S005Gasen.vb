' Reports that the required horizontal tension could not be calculated, using an OK-only warning
' from MessageBoxCust.Show. The returned DialogResult therefore carries no real choice.
Imports Gslsn08.Win.Forms

Public Class S005Gasen
    Private Sub New()

    End Sub
    ''' <summary>
    ''' 必要水平張力の算出が出来ない時に表示するメッセージ
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_HorizontalTensionCalcError() As System.Windows.Forms.DialogResult
        Return MessageBoxCust.Show("必要水平張力を算出する事ができませんでした。" & System.Environment.NewLine & _
                                                "鉄塔縦断条件(径間長等)、設計条件の入力内容を確認してください。", _
                                                "必要水平張力の算出エラー", _
                                                System.Windows.Forms.MessageBoxButtons.OK, _
                                                System.Windows.Forms.MessageBoxIcon.Warning)

    End Function

End Class

' Reports the outcome of saving a PDF, either failure or the saved location. Each shared function
' passes fixed Japanese text, a caption, an OK button and an icon to MessageBoxCust.Show and
' returns its DialogResult.
Imports Gslsn08.Win.Forms

Public Class Report
    ''' <summary>
    ''' Private, so no instance can be created and callers go through the shared functions.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Shared Function MSG_SaveMiss() As System.Windows.Forms.DialogResult

        Return MessageBoxCust.Show("PDFの保存に失敗しました。", _
                                                "PDFの保存失敗", _
                                                System.Windows.Forms.MessageBoxButtons.OK, _
                                                System.Windows.Forms.MessageBoxIcon.Error)
    End Function

    Public Shared Function MSG_SaveComplete( _
                                            ByVal fullPath As String _
                                            ) As System.Windows.Forms.DialogResult

        ' The path comes first and is followed by a line break, so a long path stands on its own
        ' line above the completion text.
        Return MessageBoxCust.Show(fullPath & System.Environment.NewLine & _
                                                    "に保存しました。", _
                                                    "PDFの保存完了", _
                                                    System.Windows.Forms.MessageBoxButtons.OK, _
                                                    System.Windows.Forms.MessageBoxIcon.Information)
    End Function

End Class

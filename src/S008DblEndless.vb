' Gathers this screen's shared messages: Yes/No confirmations for exiting, returning to the main
' menu, clearing all input and switching units, plus OK-only notices for blank or malformed input,
' truncated decimals, folder errors and print selections. Each member passes fixed Japanese text,
' a caption, buttons and an icon to MessageBoxCust.Show. The confirmations return the DialogResult
' for the caller to test. The Subs and MSG_DecPointCut discard it, and no member holds state, so
' they can be called in any order.
Imports Gslsn08.Win.Forms

Public Class S008DblEndless

    ''' <summary>
    ''' Private, so the class is used only through its shared members.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' プログラム終了確認メッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_ProgramExit() As System.Windows.Forms.DialogResult
        ' Button2, No, is passed as the default, so accepting the default returns No rather than
        ' Yes.
        Return MessageBoxCust.Show( _
                                      "プログラムを終了してもよろしいですか？", _
                                      "プログラムの終了", _
                                      System.Windows.Forms.MessageBoxButtons.YesNo, _
                                      System.Windows.Forms.MessageBoxIcon.Question, _
                                      System.Windows.Forms.MessageBoxDefaultButton.Button2 _
                                      )
    End Function

    ''' <summary>
    ''' The field name is read from the control's Tag, so Tag must be set. A Tag of Nothing makes
    ''' ToString throw NullReferenceException before anything is shown. With Tag = "径間長" the text
    ''' begins 【径間長】が未入力です。 The ByRef control is only read.
    ''' </summary>
    Public Shared Function MSG_InputCheck(ByRef ctrl As System.Windows.Forms.Control) As Boolean
        ' Turns the dialog result into a Boolean: True only when it equals DialogResult.OK, and
        ' False for any other result.
        Return MessageBoxCust.Show( _
                                   "【" & ctrl.Tag.ToString & "】が未入力です。" & _
                                    System.Environment.NewLine & _
                                    " 入力項目を確認してください。", _
                                    "入力エラー", _
                                     System.Windows.Forms.MessageBoxButtons.OK, _
                                     System.Windows.Forms.MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.OK
    End Function
    ''' <summary>
    ''' 全てのコントロールのクリア確認メッセージを返す
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_AllClear() As System.Windows.Forms.DialogResult
        ' Clear-all confirmation whose default button is No.
        Return MessageBoxCust.Show( _
                                    "全ての入力をクリアしてもよろしいですか？", _
                                    "入力内容のクリア", _
                                    System.Windows.Forms.MessageBoxButtons.YesNo, _
                                    System.Windows.Forms.MessageBoxIcon.Question, _
                                    System.Windows.Forms.MessageBoxDefaultButton.Button2)
    End Function
    ''' <summary>
    ''' 小数点が入力の範囲を超えた時に出るメッセージ
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_DecPointCut(ByVal msg As String, ByVal DecPoint As Integer) As System.Windows.Forms.DialogResult
        ' The text names place DecPoint + 1 as the first place that is cut. With DecPoint = 2 it
        ' reads 小数点【第3位】以下は切り捨てられます, so two places survive. msg is prepended unchanged, so any
        ' separator must be inside it.
        MessageBoxCust.Show(msg & _
                                     "小数点【第" & DecPoint + 1 & "位】以下は切り捨てられます。", _
                                      "入力値の切り捨て", _
                                      System.Windows.Forms.MessageBoxButtons.OK, _
                                      System.Windows.Forms.MessageBoxIcon.Information)
        ' The dialog's answer is dropped. Nothing converts to DialogResult.None, the enum's zero
        ' value, so every caller receives None.
        Return Nothing

    End Function

    ''' <summary>
    ''' フォルダ確認メッセージを返す
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_FolderErr(ByVal e As Exception) As System.Windows.Forms.DialogResult
        ' The exception's Message becomes the whole body, so e must not be Nothing.
        Return MessageBoxCust.Show( _
                                          e.Message, _
                                          "フォルダ確認", _
                                          System.Windows.Forms.MessageBoxButtons.OK, _
                                          System.Windows.Forms.MessageBoxIcon.Warning)

    End Function
    ''' <summary>
    ''' 入力形式が間違っている事を示すメッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_InputErr() As System.Windows.Forms.DialogResult
        Return MessageBoxCust.Show( _
                                    "入力形式が間違っています。", _
                                    "入力エラー", _
                                     System.Windows.Forms.MessageBoxButtons.OK, _
                                     System.Windows.Forms.MessageBoxIcon.Warning)

    End Function

    ''' <summary>
    ''' 単位系切り替え確認メッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_UnitChange(ByVal msg As String) As System.Windows.Forms.DialogResult

        ' msg names the unit system being switched to. For example, msg = "SI単位" produces
        ' SI単位に切り替えます。 before the warning that some inputs reset, and No is the default.
        Return MessageBoxCust.Show( _
                                msg & "に切り替えます。" & _
                                System.Environment.NewLine & _
                                "特定の入力値がリセットされますがよろしいですか？", _
                                "単位系の切り替え確認", _
                                System.Windows.Forms.MessageBoxButtons.YesNo, _
                                System.Windows.Forms.MessageBoxIcon.Information, _
                                System.Windows.Forms.MessageBoxDefaultButton.Button2)

    End Function
    ''' <summary>
    ''' メインメニューに戻る際の確認メッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_MainMenuRe() As System.Windows.Forms.DialogResult
        Return MessageBoxCust.Show( _
                                            "メインメニューに戻ります。", _
                                            "メインメニューへ戻る", _
                                            System.Windows.Forms.MessageBoxButtons.YesNo, _
                                            System.Windows.Forms.MessageBoxIcon.Question, _
                                            System.Windows.Forms.MessageBoxDefaultButton.Button2)
    End Function
    ''' <summary>
    ''' PDF印刷時に印刷単位が未選択の時に出るメッセージ
    ''' </summary>
    Public Shared Sub MSG_ALLPRINT_NOTUNIT()
        ' The print notices below are Subs with OK-only information boxes, so they inform without
        ' returning anything.
        MessageBoxCust.Show( _
                                   "印刷単位が選択されていません。", _
                                   "印刷単位未選択", _
                                   System.Windows.Forms.MessageBoxButtons.OK, _
                                   System.Windows.Forms.MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' PDF印刷時に印刷項目が未選択の時に出るメッセージ
    ''' </summary>
    Public Shared Sub MSG_ALLPRINT_NOTITEM()
        MessageBoxCust.Show( _
                                   "印刷項目が選択されていません。", _
                                   "印刷項目未選択", _
                                   System.Windows.Forms.MessageBoxButtons.OK, _
                                   System.Windows.Forms.MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' PDF印刷時に印刷項目がない時に出るメッセージ
    ''' </summary>
    Public Shared Sub NoPrintItem()
        ' Covers the case where no item has finished calculating, so there is nothing to print.
        MessageBoxCust.Show( _
                            "計算が完了した項目がありません。", _
                            "印刷項目なし", _
                            System.Windows.Forms.MessageBoxButtons.OK, _
                            System.Windows.Forms.MessageBoxIcon.Information)

    End Sub

End Class

' Provides this screen's shared messages. Yes/No confirmations for exiting, returning to the main
' menu, clearing all input and switching units return a DialogResult for the caller to check. The
' OK-only notices for blank or malformed input and for print problems are Subs, because no answer
' is needed. Every member passes fixed Japanese text to MessageBoxCust.Show and keeps no state.
Imports Gslsn08.Win.Forms

Public Class S017EndlessT
    ''' <summary>
    ''' Private, so no instance can be created and only the shared members are used.
    ''' </summary>
    Private Sub New()

    End Sub
    ''' <summary>
    ''' プログラム終了確認メッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_ProgramExit() As System.Windows.Forms.DialogResult
        ' Passes Button2 as the default, so accepting the default returns No rather than Yes.
        Return MessageBoxCust.Show( _
                                      "プログラムを終了してもよろしいですか？", _
                                      "プログラムの終了", _
                                      System.Windows.Forms.MessageBoxButtons.YesNo, _
                                      System.Windows.Forms.MessageBoxIcon.Question, _
                                      System.Windows.Forms.MessageBoxDefaultButton.Button2 _
                                      )
    End Function
    ''' <summary>
    ''' Asks before returning to the main menu, again with No as the default button.
    ''' </summary>
    Public Shared Function MSG_MainMenuRe() As System.Windows.Forms.DialogResult
        Return MessageBoxCust.Show( _
                                                "メインメニューに戻ります。", _
                                                "メインメニューへ戻る", _
                                                System.Windows.Forms.MessageBoxButtons.YesNo, _
                                                System.Windows.Forms.MessageBoxIcon.Question, _
                                                System.Windows.Forms.MessageBoxDefaultButton.Button2)

    End Function
    ''' <summary>
    ''' 入力後に表示。
    ''' </summary>
    Public Shared Sub MSG_InputNull(ByVal str As String)

        ' Takes the field name as a plain string rather than reading a control's Tag. For example,
        ' str = "荷重" yields 【荷重】が未入力です。 followed by a line break and a prompt to check the input.
        ' A Nothing str is concatenated as an empty string, leaving the brackets empty.
        MessageBoxCust.Show( _
                            "【" & str & "】が未入力です。" & _
                               System.Environment.NewLine & _
                               " 入力項目を確認してください。", _
                               "入力エラー", _
                                System.Windows.Forms.MessageBoxButtons.OK, _
                                System.Windows.Forms.MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' 入力形式が間違っている時に出るメッセージを表示する。
    ''' </summary>
    Public Shared Sub MSG_InputErr()
        ' Written as a Sub, so whatever the user answers is dropped and the caller only learns
        ' that the warning was shown.
        MessageBoxCust.Show( _
                                  "入力形式が間違っています。", _
                                  "入力エラー", _
                                   System.Windows.Forms.MessageBoxButtons.OK, _
                                   System.Windows.Forms.MessageBoxIcon.Warning)
    End Sub
    ''' <summary>
    ''' 入力をクリアする際のメッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_AllClear() As System.Windows.Forms.DialogResult
        ' Clear-all confirmation with No preselected, warning that every input value will be
        ' cleared.
        Return MessageBoxCust.Show( _
                                    "全ての入力値がクリアされますがよろしいですか？", _
                                    "入力値の全クリア", _
                                    System.Windows.Forms.MessageBoxButtons.YesNo, _
                                    System.Windows.Forms.MessageBoxIcon.Question, _
                                    System.Windows.Forms.MessageBoxDefaultButton.Button2)
    End Function


    ''' <summary>
    ''' 単位系切り替え確認メッセージを返す。
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Public Shared Function MSG_UnitChange(ByVal msg As String) As System.Windows.Forms.DialogResult

        ' msg names the target unit system. For example, msg = "SI単位" gives SI単位に切り替えます。 followed
        ' by the reset warning, with No as the default button.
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
    ''' PDF印刷時に印刷単位が未選択の時に出るメッセージ
    ''' </summary>
    Public Shared Sub MSG_ALLPRINT_NOTUNIT()
        ' Shown when no print unit has been chosen for the PDF. It is OK only and returns nothing.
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
        ' The matching notice for when no print item has been chosen.
        MessageBoxCust.Show( _
                                   "印刷項目が選択されていません。", _
                                   "印刷項目未選択", _
                                   System.Windows.Forms.MessageBoxButtons.OK, _
                                   System.Windows.Forms.MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' 計算が完了した項目がない時のメッセージを表示する。
    ''' </summary>
    Public Shared Sub MSG_ALLPRINT_NOTCALC()
        ' Shown when no item has finished calculating, so the PDF has nothing to include. Its
        ' caption matches the no-print-item notice.
        MessageBoxCust.Show( _
                                "計算が完了した項目がありません。", _
                                "印刷項目なし", _
                                System.Windows.Forms.MessageBoxButtons.OK, _
                                System.Windows.Forms.MessageBoxIcon.Information)

    End Sub
End Class

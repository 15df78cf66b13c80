Imports PLCMessage

''' <summary>
''' One test a message job, each calling the library as a calling program does, so that the real
''' dialog opens; the S008DblEndless and S017EndlessT members of a job are grouped.
''' </summary>
Public Class MessageJobsTests
    ''' <summary>
    ''' Multi-line expected texts are joined with this, so they match only where the library breaks
    ''' lines the same way as the platform.
    ''' </summary>
    Private Shared ReadOnly NL As String = Environment.NewLine

    ''' <summary>
    ''' Opens the dialog through Dialog.Answer, which closes it with the button named by press or,
    ''' when press is Nothing, with the focused one, then checks what was shown.
    ''' </summary>
    Private Shared Sub Expect(ByVal show As Action, ByVal caption As String, ByVal text As String,
                              ByVal buttons As String, ByVal icon As String, Optional ByVal press As String = Nothing)
        Dim seen = Dialog.Answer(show, press)
        ' Answer returns Nothing when no message box opened while show ran; failing here keeps the
        ' next line from throwing on a missing dialog.
        Assert.NotNull(seen)
        Assert.Equal({caption, text, buttons, icon}, {seen.Caption, seen.Text, seen.Buttons, seen.Icon})
    End Sub

    ' A Yes/No confirmation: the default button answers No, and Yes answers Yes.
    Private Shared Sub Confirm(ByVal show As Func(Of DialogResult), ByVal caption As String,
                               ByVal text As String, ByVal icon As String)
        Dim result As DialogResult
        ' The box is modal, so show returns, and result is assigned, only after Answer has closed
        ' the dialog.
        Expect(Sub() result = show(), caption, text, "Yes No", icon)
        ' With no press, Answer clicks the focused button, so No coming back shows the box opened
        ' with its second button as the default.
        Assert.Equal(DialogResult.No, result)
        ' A second, separate dialog is opened and closed by the button whose text is Yes.
        Expect(Sub() result = show(), caption, text, "Yes No", icon, "Yes")
        Assert.Equal(DialogResult.Yes, result)
    End Sub

    ' An OK message that hands back the button pressed.
    Private Shared Sub Inform(ByVal show As Func(Of DialogResult), ByVal caption As String,
                              ByVal text As String, ByVal icon As String)
        Dim result As DialogResult
        ' OK is the only button, so closing with the focused button presses it.
        Expect(Sub() result = show(), caption, text, "OK", icon)
        Assert.Equal(DialogResult.OK, result)
    End Sub

    <Fact>
    Public Sub ProgramExitAsksWithNoAsDefault()
        ' Each job is checked on both S008DblEndless and S017EndlessT where both have it, with the
        ' same expected dialog unless their wording differs, as for the all-clear below.
        Confirm(AddressOf S008DblEndless.MSG_ProgramExit, "プログラムの終了", "プログラムを終了してもよろしいですか？", "Question")
        Confirm(AddressOf S017EndlessT.MSG_ProgramExit, "プログラムの終了", "プログラムを終了してもよろしいですか？", "Question")
    End Sub

    <Fact>
    Public Sub MainMenuReturnAsksWithNoAsDefault()
        Confirm(AddressOf S008DblEndless.MSG_MainMenuRe, "メインメニューへ戻る", "メインメニューに戻ります。", "Question")
        Confirm(AddressOf S017EndlessT.MSG_MainMenuRe, "メインメニューへ戻る", "メインメニューに戻ります。", "Question")
    End Sub

    <Fact>
    Public Sub AllClearAsksWithNoAsDefault()
        Confirm(AddressOf S008DblEndless.MSG_AllClear, "入力内容のクリア", "全ての入力をクリアしてもよろしいですか？", "Question")
        Confirm(AddressOf S017EndlessT.MSG_AllClear, "入力値の全クリア", "全ての入力値がクリアされますがよろしいですか？", "Question")
    End Sub

    <Fact>
    Public Sub UnitChangeNamesTheTargetSystem()
        Dim text = "SI単位系に切り替えます。" & NL & "特定の入力値がリセットされますがよろしいですか？"
        ' The argument leads the first line: for "SI単位系" the text is that name plus a fixed
        ' ending, a line break, and the fixed reset question.
        Confirm(Function() S008DblEndless.MSG_UnitChange("SI単位系"), "単位系の切り替え確認", text, "Information")
        Confirm(Function() S017EndlessT.MSG_UnitChange("SI単位系"), "単位系の切り替え確認", text, "Information")
    End Sub

    <Fact>
    Public Sub EmptyFieldWarningNamesTheField()
        Dim text = "【径間長】が未入力です。" & NL & " 入力項目を確認してください。"
        ' MSG_InputCheck takes the field name from the control's Tag, while the S017EndlessT call
        ' takes it as a string; both must give the same text, leading space on the second line
        ' included.
        Dim ctrl As Control = New TextBox With {.Tag = "径間長"}
        Dim acknowledged As Boolean
        Expect(Sub() acknowledged = S008DblEndless.MSG_InputCheck(ctrl), "入力エラー", text, "OK", "Warning")
        Assert.True(acknowledged)
        Expect(Sub() S017EndlessT.MSG_InputNull("径間長"), "入力エラー", text, "OK", "Warning")
    End Sub

    <Fact>
    Public Sub EmptyFieldWarningWithoutTagThrowsBeforeAnyDialog()
        Dim ctrl As Control = New TextBox()
        ' A new TextBox has no Tag, so the call throws; running it inside Answer and getting
        ' Nothing back shows no message box opened before the exception.
        Assert.Null(Dialog.Answer(Sub() Assert.Throws(Of NullReferenceException)(Sub() S008DblEndless.MSG_InputCheck(ctrl))))
    End Sub

    <Fact>
    Public Sub InputFormatWarning()
        Inform(AddressOf S008DblEndless.MSG_InputErr, "入力エラー", "入力形式が間違っています。", "Warning")
        ' Called as a Sub, so only the dialog is checked, not a returned button.
        Expect(AddressOf S017EndlessT.MSG_InputErr, "入力エラー", "入力形式が間違っています。", "OK", "Warning")
    End Sub

    <Fact>
    Public Sub DecimalCutNamesTheNextPlaceAndReturnsNothing()
        ' Starting at OK means the later None check proves the call itself returned None. The
        ' place shown is one past the argument: 2 gives 第3位.
        Dim result = DialogResult.OK
        Expect(Sub() result = S008DblEndless.MSG_DecPointCut("径間長は", 2), "入力値の切り捨て",
               "径間長は小数点【第3位】以下は切り捨てられます。", "OK", "Information")
        Assert.Equal(DialogResult.None, result)
    End Sub

    <Fact>
    Public Sub FolderErrorShowsTheExceptionMessage()
        Dim e As New IO.DirectoryNotFoundException("出力フォルダが見つかりません。")
        ' The exception's Message is expected as the dialog text, unchanged.
        Inform(Function() S008DblEndless.MSG_FolderErr(e), "フォルダ確認", e.Message, "Warning")
    End Sub

    <Fact>
    Public Sub PrintWithoutUnitTells()
        Expect(AddressOf S008DblEndless.MSG_ALLPRINT_NOTUNIT, "印刷単位未選択", "印刷単位が選択されていません。", "OK", "Information")
        Expect(AddressOf S017EndlessT.MSG_ALLPRINT_NOTUNIT, "印刷単位未選択", "印刷単位が選択されていません。", "OK", "Information")
    End Sub

    <Fact>
    Public Sub PrintWithoutItemTells()
        Expect(AddressOf S008DblEndless.MSG_ALLPRINT_NOTITEM, "印刷項目未選択", "印刷項目が選択されていません。", "OK", "Information")
        Expect(AddressOf S017EndlessT.MSG_ALLPRINT_NOTITEM, "印刷項目未選択", "印刷項目が選択されていません。", "OK", "Information")
    End Sub

    <Fact>
    Public Sub PrintWithNothingCalculatedTells()
        Expect(AddressOf S008DblEndless.NoPrintItem, "印刷項目なし", "計算が完了した項目がありません。", "OK", "Information")
        ' NoPrintItem and MSG_ALLPRINT_NOTCALC are expected to show the same dialog under
        ' different names.
        Expect(AddressOf S017EndlessT.MSG_ALLPRINT_NOTCALC, "印刷項目なし", "計算が完了した項目がありません。", "OK", "Information")
    End Sub

    <Fact>
    Public Sub PdfSaveFailureTells()
        Inform(AddressOf Report.MSG_SaveMiss, "PDFの保存失敗", "PDFの保存に失敗しました。", "Error")
    End Sub

    <Fact>
    Public Sub PdfSavedShowsThePathOnItsOwnLine()
        ' The path stands alone on the first line, and the fixed ending follows after a line
        ' break.
        Inform(Function() Report.MSG_SaveComplete("/tmp/計算書.pdf"), "PDFの保存完了", "/tmp/計算書.pdf" & NL & "に保存しました。", "Information")
    End Sub

    <Fact>
    Public Sub HorizontalTensionErrorPointsAtTheInput()
        Inform(AddressOf S005Gasen.MSG_HorizontalTensionCalcError, "必要水平張力の算出エラー",
               "必要水平張力を算出する事ができませんでした。" & NL & "鉄塔縦断条件(径間長等)、設計条件の入力内容を確認してください。", "Warning")
    End Sub

    <Fact>
    Public Sub InputDataNotReadStopsTheCalculation()
        Inform(AddressOf S015KisoSuetsukeSunpouCheckList.MSG_NoGetInputDataCalcStop, "入力データの取得失敗",
               "入力データを取得する事が出来なかった為、計算を続行できませんでした。", "Warning")
    End Sub
End Class

' Does what a calling program does: asks before exiting and prints the answer, then tells where
' the PDF named by the first argument was saved.
Module Program

    Sub Main(ByVal args As String())
        Console.WriteLine(PLCMessage.S008DblEndless.MSG_ProgramExit().ToString())
        PLCMessage.Report.MSG_SaveComplete(args(0))
    End Sub

End Module

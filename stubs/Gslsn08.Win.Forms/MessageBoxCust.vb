' Stand-in for the maker's Gslsn08.Win.Forms library, which no registry serves. It holds only the
' members that PLCMessage calls and hands each call on, unchanged, to
' System.Windows.Forms.MessageBox.Show, returning what that returns.
Public Class MessageBoxCust

    Public Shared Function Show(ByVal text As String, _
                                ByVal caption As String, _
                                ByVal buttons As System.Windows.Forms.MessageBoxButtons, _
                                ByVal icon As System.Windows.Forms.MessageBoxIcon _
                                ) As System.Windows.Forms.DialogResult
        Return System.Windows.Forms.MessageBox.Show(text, caption, buttons, icon)
    End Function

    Public Shared Function Show(ByVal text As String, _
                                ByVal caption As String, _
                                ByVal buttons As System.Windows.Forms.MessageBoxButtons, _
                                ByVal icon As System.Windows.Forms.MessageBoxIcon, _
                                ByVal defaultButton As System.Windows.Forms.MessageBoxDefaultButton _
                                ) As System.Windows.Forms.DialogResult
        Return System.Windows.Forms.MessageBox.Show(text, caption, buttons, icon, defaultButton)
    End Function

End Class

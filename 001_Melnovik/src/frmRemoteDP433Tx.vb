''' <summary>
''' Channel combos are sorted, pick-only lists; Esc closes with DialogResult.Cancel.
''' </summary>
Friend Class frmRemoteDP433Tx
End Class

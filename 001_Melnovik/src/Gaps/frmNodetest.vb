' GAP PLACEHOLDER: replace with the real form, then delete this file.
Public Class frmNodetest
    Inherits Form
End Class

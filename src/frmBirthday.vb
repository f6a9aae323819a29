' Placeholder until its issue brings the real form: only the members its callers use.
Public Class frmBirthday
    Inherits Form
End Class

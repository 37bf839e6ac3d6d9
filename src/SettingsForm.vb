''' <summary>
''' Exposes two check boxes as boolean properties; each getter and setter reads or writes that box's
''' Checked state directly, with no separate stored copy.
''' </summary>
Public Class SettingsForm

    Public Property IsCaseSensitive As Boolean
        Get
            Return chkCaseSensitive.Checked
        End Get
        Set(value As Boolean)
            chkCaseSensitive.Checked = value
        End Set
    End Property

    Public Property MatchWholeWords As Boolean
        Get
            Return chkMatchWholeWords.Checked
        End Get
        Set(value As Boolean)
            chkMatchWholeWords.Checked = value
        End Set
    End Property

End Class

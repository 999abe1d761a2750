Partial Public Class frm_RM_IZV_RekapSklDocPoArtiklima

    ''' <summary>The "nothing chosen" id the filter checks compare with.</summary>
    Private Const NUM_0 As Integer = 0

End Class

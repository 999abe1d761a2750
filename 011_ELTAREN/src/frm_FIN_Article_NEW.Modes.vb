''' <summary>
''' The names frm_FIN_Article_NEW's parts give its modes; the numbers are the ones its SetMode handles (1 edit the
''' loaded document, 2 show it read-only, 3 start a new one). EDIT_MODE is the mode the card can be edited from (its
''' F6 calls Edit there, F9 saves outside it, and it closes without asking there): the read-only view.
''' </summary>
Partial Public Class frm_FIN_Article_NEW

    Private Enum FORM_MODE
        EDIT_MODE = 2
    End Enum

End Class

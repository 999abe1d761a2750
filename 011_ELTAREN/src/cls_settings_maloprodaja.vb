''' <summary>
''' Serializable pair of an integer SKLADISTE_ID and an RM_Skladiste object, with no behavior.
''' </summary>
<Serializable()>
Public Class cls_settings_maloprodaja

    Public SKLADISTE_ID As Integer
    Public oSKLADISTE As RM_Skladiste

End Class

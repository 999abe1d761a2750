''' <summary>
''' Plain public-field holders; -1 IDs and empty strings are the defaults left when nothing has been
''' assigned.
''' </summary>
Public Class cls_osn_LOKACIJA_Btn_Tag_Lokacija : Inherits Object
  Public ID As Integer = -1
  Public Naziv As String = ""
 End Class
Public Class cls_osn_LOKACIJA_Btn_Tag_RESURS : Inherits Object

  Public v_StolID As Integer = -1
  Public v_StolName As String = ""
  Public v_StolDescription As String = ""
  Public v_posX As Integer = 0
  Public v_posY As Integer = 0
  Public v_StolShape As Integer = 0
 Public v_TerasaID As Integer = -1
End Class

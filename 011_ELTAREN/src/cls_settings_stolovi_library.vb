' Holds table display settings and images, chosen by a shape index. The constructor copies a
' colour code and six per-shape dimensions from a cls_settings_stolovi object and fills six image
' fields for each of six shapes. The getters map an index from 1 to 6 onto one of those fields,
' and any other index falls back to index 1. Padding and font size are worked out from the same
' per-shape dimension, so the constructor's settings decide every later result. Each method
' catches exceptions, passes the message to SHOW_EXCEPTION_MESSAGE, and the getters then return a
' fixed fallback value.
Imports DRATATO

''' <summary>
''' Every public getter uses the same index order: 1 KOCKA/Kocka, 2 KRUG/Circ, 3 HOR/Hor, 4 VER/Ver,
''' 5 HOR_ROUND/HorRound, 6 VER_ROUND/VerRound. A new shape must be added to every Select Case in
''' the same position.
''' </summary>
Public Class cls_settings_stolovi_library
    ''' <summary>
    ''' Colour code copied from var_CONFIG_Stolovi_BOJA. The constructor acts on only one value, 1;
    ''' no getter reads it.
    ''' </summary>
    Public BojaStola As Integer

    ''' <summary>
    ''' Size per shape, copied once in the constructor. It is returned as-is by
    ''' GetStolDimenzija_Empty_ByIndex and is also the input for padding (divided by 6) and for the
    ''' font-size bands.
    ''' </summary>
    Public DimenzijaStola_KOCKA As Integer
    Public DimenzijaStola_KRUG As Integer
    Public DimenzijaStola_HOR As Integer
    Public DimenzijaStola_VER As Integer
    Public DimenzijaStola_HOR_ROUND As Integer
    Public DimenzijaStola_VER_ROUND As Integer

    ''' <summary>
    ''' Six image fields per shape, one for each state variant. Each getter below returns one
    ''' variant across all shapes. The Circ group is served for index 2.
    ''' </summary>
    Public image_Circ_Empty As Image
    Public image_Circ_Empty_PRESS As Image
    Public image_Circ_Full_DrugiKon_BezPristupa As Image
    Public image_Circ_Full_DrugiKon_SaPristupom As Image
    Public image_Circ_Full_TrenutniKonobar As Image
    Public image_Circ_Full_PRESS As Image

    ''' <summary>
    ''' Hor group, served for index 3.
    ''' </summary>
    Public image_Hor_Empty As Image
    Public image_Hor_Empty_PRESS As Image
    Public image_Hor_Full_DrugiKon_BezPristupa As Image
    Public image_Hor_Full_DrugiKon_SaPristupom As Image
    Public image_Hor_Full_TrenutniKonobar As Image
    Public image_Hor_Full_PRESS As Image

    ''' <summary>
    ''' HorRound group, served for index 5.
    ''' </summary>
    Public image_HorRound_Empty As Image
    Public image_HorRound_Empty_PRESS As Image
    Public image_HorRound_Full_DrugiKon_BezPristupa As Image
    Public image_HorRound_Full_DrugiKon_SaPristupom As Image
    Public image_HorRound_Full_TrenutniKonobar As Image
    Public image_HorRound_Full_PRESS As Image

    ''' <summary>
    ''' Kocka group, served for index 1 and for every index outside 1 to 6.
    ''' </summary>
    Public image_Kocka_Empty As Image
    Public image_Kocka_Empty_PRESS As Image
    Public image_Kocka_Full_DrugiKon_BezPristupa As Image
    Public image_Kocka_Full_DrugiKon_SaPristupom As Image
    Public image_Kocka_Full_TrenutniKonobar As Image
    Public image_Kocka_Full_PRESS As Image

    ''' <summary>
    ''' Ver group, served for index 4.
    ''' </summary>
    Public image_Ver_Empty As Image
    Public image_Ver_Empty_PRESS As Image
    Public image_Ver_Full_DrugiKon_BezPristupa As Image
    Public image_Ver_Full_DrugiKon_SaPristupom As Image
    Public image_Ver_Full_TrenutniKonobar As Image
    Public image_Ver_Full_PRESS As Image

    ''' <summary>
    ''' VerRound group, served for index 6.
    ''' </summary>
    Public image_VerRound_Empty As Image
    Public image_VerRound_Empty_PRESS As Image
    Public image_VerRound_Full_DrugiKon_BezPristupa As Image
    Public image_VerRound_Full_DrugiKon_SaPristupom As Image
    Public image_VerRound_Full_TrenutniKonobar As Image
    Public image_VerRound_Full_PRESS As Image


    ''' <summary>
    ''' Copies values from the settings object and then assigns images, so the fields hold a
    ''' snapshot. Later changes to StolSettingsObj are not seen unless a new instance is built.
    ''' </summary>
    Public Sub New(ByVal StolSettingsObj As cls_settings_stolovi)
        Try
            ' If StolSettingsObj is Nothing, this first access throws. The Catch then runs before
            ' any field is set, which leaves every dimension at 0 and every image at Nothing.
            BojaStola = StolSettingsObj.var_CONFIG_Stolovi_BOJA

            DimenzijaStola_KOCKA = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_KOCKA
            DimenzijaStola_KRUG = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_KRUG
            DimenzijaStola_HOR = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_HOR
            DimenzijaStola_VER = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_VER
            DimenzijaStola_HOR_ROUND = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_HOR_ROUND
            DimenzijaStola_VER_ROUND = StolSettingsObj.var_CONFIG_Stolovi_Dimenzija_VER_ROUND

            ' The six Empty images are set only when BojaStola is 1. For any other value they stay
            ' Nothing, and GetStolImage_Empty_ByIndex then returns Nothing for every index.
            Select Case BojaStola
                Case 1
                    image_Circ_Empty = My.Resources.house
                    image_Hor_Empty = My.Resources.house
                    image_HorRound_Empty = My.Resources.house
                    image_Kocka_Empty = My.Resources.house
                    image_Ver_Empty = My.Resources.house
                    image_VerRound_Empty = My.Resources.house
                Case Else
            End Select



            ' These pressed and full-state images are assigned whatever the colour code is, so
            ' they are set whenever the constructor gets this far.
            image_Circ_Empty_PRESS = My.Resources.house
            image_Circ_Full_DrugiKon_BezPristupa = My.Resources.house
            image_Circ_Full_DrugiKon_SaPristupom = My.Resources.house
            image_Circ_Full_TrenutniKonobar = My.Resources.house
            image_Circ_Full_PRESS = My.Resources.house

            image_Hor_Empty_PRESS = My.Resources.house
            image_Hor_Full_DrugiKon_BezPristupa = My.Resources.house
            image_Hor_Full_DrugiKon_SaPristupom = My.Resources.house
            image_Hor_Full_TrenutniKonobar = My.Resources.house
            image_Hor_Full_PRESS = My.Resources.house

            image_HorRound_Empty_PRESS = My.Resources.house
            image_HorRound_Full_DrugiKon_BezPristupa = My.Resources.house
            image_HorRound_Full_DrugiKon_SaPristupom = My.Resources.house
            image_HorRound_Full_TrenutniKonobar = My.Resources.house
            image_HorRound_Full_PRESS = My.Resources.house

            image_Kocka_Empty_PRESS = My.Resources.house
            image_Kocka_Full_DrugiKon_BezPristupa = My.Resources.house
            image_Kocka_Full_DrugiKon_SaPristupom = My.Resources.house
            image_Kocka_Full_TrenutniKonobar = My.Resources.house
            image_Kocka_Full_PRESS = My.Resources.house

            image_Ver_Empty_PRESS = My.Resources.house
            image_Ver_Full_DrugiKon_BezPristupa = My.Resources.house
            image_Ver_Full_DrugiKon_SaPristupom = My.Resources.house
            image_Ver_Full_TrenutniKonobar = My.Resources.house
            image_Ver_Full_PRESS = My.Resources.house

            image_VerRound_Empty_PRESS = My.Resources.house
            image_VerRound_Full_DrugiKon_BezPristupa = My.Resources.house
            image_VerRound_Full_DrugiKon_SaPristupom = My.Resources.house
            image_VerRound_Full_TrenutniKonobar = My.Resources.house
            image_VerRound_Full_PRESS = My.Resources.house

        Catch ex As Exception
            ' An exception here stops assignment at the failing line, so fields after that point
            ' keep their default values.
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the plain empty-table image for a shape index. For example, 4 gives image_Ver_Empty,
    ''' and 0 or 7 both give image_Kocka_Empty through Case Else.
    ''' </summary>
    Public Function GetStolImage_Empty_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Empty
                Case 2
                    Return image_Circ_Empty
                Case 3
                    Return image_Hor_Empty
                Case 4
                    Return image_Ver_Empty
                Case 5
                    Return image_HorRound_Empty
                Case 6
                    Return image_VerRound_Empty
                Case Else
                    ' Out-of-range indexes are not rejected. They quietly use the Kocka shape, the
                    ' same as index 1.
                    Return image_Kocka_Empty
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Callers must handle Nothing on this path, as well as when the chosen field was never
            ' assigned.
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same index mapping as above, returning the pressed variant of the empty-table image.
    ''' </summary>
    Public Function GetStolImage_Empty_PRESS_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Empty_PRESS
                Case 2
                    Return image_Circ_Empty_PRESS
                Case 3
                    Return image_Hor_Empty_PRESS
                Case 4
                    Return image_Ver_Empty_PRESS
                Case 5
                    Return image_HorRound_Empty_PRESS
                Case 6
                    Return image_VerRound_Empty_PRESS
                Case Else
                    Return image_Kocka_Empty_PRESS
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same index mapping, returning the TrenutniKonobar variant of the full-table image.
    ''' </summary>
    Public Function GetStolImage_CurrentKonobar_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Full_TrenutniKonobar
                Case 2
                    Return image_Circ_Full_TrenutniKonobar
                Case 3
                    Return image_Hor_Full_TrenutniKonobar
                Case 4
                    Return image_Ver_Full_TrenutniKonobar
                Case 5
                    Return image_HorRound_Full_TrenutniKonobar
                Case 6
                    Return image_VerRound_Full_TrenutniKonobar
                Case Else
                    Return image_Kocka_Full_TrenutniKonobar
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same index mapping, returning the DrugiKon_BezPristupa variant.
    ''' </summary>
    Public Function GetStolImage_DrugiKon_BezPristupa_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Full_DrugiKon_BezPristupa
                Case 2
                    Return image_Circ_Full_DrugiKon_BezPristupa
                Case 3
                    Return image_Hor_Full_DrugiKon_BezPristupa
                Case 4
                    Return image_Ver_Full_DrugiKon_BezPristupa
                Case 5
                    Return image_HorRound_Full_DrugiKon_BezPristupa
                Case 6
                    Return image_VerRound_Full_DrugiKon_BezPristupa
                Case Else
                    Return image_Kocka_Full_DrugiKon_BezPristupa
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same index mapping, returning the DrugiKon_SaPristupom variant.
    ''' </summary>
    Public Function GetStolImage_DrugiKon_SaPristupom_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Full_DrugiKon_SaPristupom
                Case 2
                    Return image_Circ_Full_DrugiKon_SaPristupom
                Case 3
                    Return image_Hor_Full_DrugiKon_SaPristupom
                Case 4
                    Return image_Ver_Full_DrugiKon_SaPristupom
                Case 5
                    Return image_HorRound_Full_DrugiKon_SaPristupom
                Case 6
                    Return image_VerRound_Full_DrugiKon_SaPristupom
                Case Else
                    Return image_Kocka_Full_DrugiKon_SaPristupom
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same index mapping, returning the pressed variant of the full-table image.
    ''' </summary>
    Public Function GetStolImage_Full_PRESS_ByIndex(ByVal inIndex As Integer) As Image
        Try
            Select Case inIndex
                Case 1
                    Return image_Kocka_Full_PRESS
                Case 2
                    Return image_Circ_Full_PRESS
                Case 3
                    Return image_Hor_Full_PRESS
                Case 4
                    Return image_Ver_Full_PRESS
                Case 5
                    Return image_HorRound_Full_PRESS
                Case 6
                    Return image_VerRound_Full_PRESS
                Case Else
                    Return image_Kocka_Full_PRESS
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored size for a shape index, with any index outside 1 to 6 using
    ''' DimenzijaStola_KOCKA. The value is 0 if the constructor failed before copying the
    ''' dimensions.
    ''' </summary>
    Public Function GetStolDimenzija_Empty_ByIndex(ByVal inIndex As Integer) As Integer
        Try
            Select Case inIndex
                Case 1
                    Return DimenzijaStola_KOCKA
                Case 2
                    Return DimenzijaStola_KRUG
                Case 3
                    Return DimenzijaStola_HOR
                Case 4
                    Return DimenzijaStola_VER
                Case 5
                    Return DimenzijaStola_HOR_ROUND
                Case 6
                    Return DimenzijaStola_VER_ROUND
                Case Else
                    Return DimenzijaStola_KOCKA
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Fixed fallback size used only when an exception is caught.
            Return 100
        End Try
    End Function

    ''' <summary>
    ''' Padding is one sixth of the shape's size. The division with "/" produces a Double, and CInt
    ''' rounds half to even: 100 gives 16.67 and rounds to 17, 75 gives 12.5 and rounds to 12, and
    ''' 81 gives 13.5 and rounds to 14.
    ''' </summary>
    Public Function GetPaddingSize_ByStolIndex(ByVal inIndex As Integer) As Integer
        Try
            Select Case inIndex
                Case 1
                    Return CInt(DimenzijaStola_KOCKA / 6)
                Case 2
                    Return CInt(DimenzijaStola_KRUG / 6)
                Case 3
                    Return CInt(DimenzijaStola_HOR / 6)
                Case 4
                    Return CInt(DimenzijaStola_VER / 6)
                Case 5
                    Return CInt(DimenzijaStola_HOR_ROUND / 6)
                Case 6
                    Return CInt(DimenzijaStola_VER_ROUND / 6)
                Case Else
                    ' Out-of-range indexes take their padding from the Kocka size, matching the
                    ' image getters.
                    Return CInt(DimenzijaStola_KOCKA / 6)
            End Select
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Fixed padding returned only when an exception is caught.
            Return 20
        End Try
    End Function

    ''' <summary>
    ''' Picks a font size from the shape's size band and from whether the text is shorter than 10
    ''' characters. Shorter text gets the larger size.
    ''' </summary>
    Public Function GetFontSize_ByStolIndex(ByVal TextLength As Integer, ByVal inIndex As Integer) As Integer
        Try
            ' Holds the size selected by the same index mapping as the other getters, including
            ' the Kocka fallback.
            Dim [dim] As Integer

            Select Case inIndex
                Case 1
                    [dim] = DimenzijaStola_KOCKA
                Case 2
                    [dim] = DimenzijaStola_KRUG
                Case 3
                    [dim] = DimenzijaStola_HOR
                Case 4
                    [dim] = DimenzijaStola_VER
                Case 5
                    [dim] = DimenzijaStola_HOR_ROUND
                Case 6
                    [dim] = DimenzijaStola_VER_ROUND
                Case Else
                    [dim] = DimenzijaStola_KOCKA
            End Select

            ' The bands are below 80, 80 to 120, 121 to 150, 151 to 170, 171 to 200, and above
            ' 200. For example, a size of 130 with TextLength 5 returns 14, and with TextLength 12
            ' returns 8. A size of 0 falls in the first band.
            If [dim] < 80 Then
                ' Text of 10 or more characters always gets the smaller size of its band. A zero
                ' or negative TextLength counts as short text.
                If TextLength < 10 Then
                    Return 9
                Else
                    Return 7
                End If
            ElseIf [dim] < 121 Then
                If TextLength < 10 Then
                    Return 11
                Else
                    Return 7
                End If
            ElseIf [dim] < 151 Then
                If TextLength < 10 Then
                    Return 14
                Else
                    Return 8
                End If
            ElseIf [dim] < 171 Then
                If TextLength < 10 Then
                    Return 16
                Else
                    Return 9
                End If
            ElseIf [dim] < 201 Then
                If TextLength < 10 Then
                    Return 18
                Else
                    Return 10
                End If
            Else
                If TextLength < 10 Then
                    Return 20
                Else
                    Return 11
                End If
            End If
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
            ' Fixed font size returned only when an exception is caught.
            Return 10
        End Try
    End Function


End Class

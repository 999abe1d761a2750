Partial Class frm_IZV_CHOSE_0
    Private panMainArea As System.Windows.Forms.Panel
    Private panButtonArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are created here in a plain grid,
    ' fields in the main area, buttons in a bottom panel.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "Close", .Location = New System.Drawing.Point(6, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtiklPonude = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklPonude", .Text = "ArtiklPonude", .Location = New System.Drawing.Point(114, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtiklRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuni", .Text = "ArtiklRacuni", .Location = New System.Drawing.Point(222, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaDuznika = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaDuznika", .Text = "ListaDuznika", .Location = New System.Drawing.Point(330, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKupaca", .Text = "ListKupaca", .Location = New System.Drawing.Point(438, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoKorisnicima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoKorisnicima", .Text = "RacuniPoKorisnicima", .Location = New System.Drawing.Point(546, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoNacPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanja", .Text = "RacuniPoNacPlacanja", .Location = New System.Drawing.Point(654, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC", .Location = New System.Drawing.Point(762, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnUnsignedBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnUnsignedBills", .Text = "UnsignedBills", .Location = New System.Drawing.Point(870, 4), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacijaPoArtiklima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklima", .Text = "RekapitulacijaPoArtiklima", .Location = New System.Drawing.Point(6, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProdajaPoDanima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoDanima", .Text = "ProdajaPoDanima", .Location = New System.Drawing.Point(114, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacijaPoGrupamaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoGrupamaArtikala", .Text = "RekapitulacijaPoGrupamaArtikala", .Location = New System.Drawing.Point(222, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapAvansa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapAvansa", .Text = "RekapAvansa", .Location = New System.Drawing.Point(330, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtikliCjenik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtikliCjenik", .Text = "ArtikliCjenik", .Location = New System.Drawing.Point(438, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRacuniPoNacPlacanjaByDay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanjaByDay", .Text = "RacuniPoNacPlacanjaByDay", .Location = New System.Drawing.Point(546, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapUtrzaka = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUtrzaka", .Text = "RekapUtrzaka", .Location = New System.Drawing.Point(654, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIOS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIOS", .Text = "IOS", .Location = New System.Drawing.Point(762, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnKarticaKupca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKarticaKupca", .Text = "KarticaKupca", .Location = New System.Drawing.Point(870, 38), .Size = New System.Drawing.Size(104, 30)}
        Me.btnProdajaPoMjesecima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoMjesecima", .Text = "ProdajaPoMjesecima", .Location = New System.Drawing.Point(6, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnIRA_GROUP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIRA_GROUP", .Text = "IRA GROUP", .Location = New System.Drawing.Point(114, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRUC_Artikli_Racuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC_Artikli_Racuni", .Text = "RUC Artikli Racuni", .Location = New System.Drawing.Point(222, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOtpFakt = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOtpFakt", .Text = "OtpFakt", .Location = New System.Drawing.Point(330, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtSO", .Text = "ArtSO", .Location = New System.Drawing.Point(438, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnDugovanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDugovanja", .Text = "Dugovanja", .Location = New System.Drawing.Point(546, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListBlockedCompanies = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBlockedCompanies", .Text = "ListBlockedCompanies", .Location = New System.Drawing.Point(654, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnOtvoreniRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOtvoreniRacuni", .Text = "OtvoreniRacuni", .Location = New System.Drawing.Point(762, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnNotFacturedOtpremnice = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNotFacturedOtpremnice", .Text = "NotFacturedOtpremnice", .Location = New System.Drawing.Point(870, 72), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapitulacijaPoArtiklimaGroup = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklimaGroup", .Text = "RekapitulacijaPoArtiklimaGroup", .Location = New System.Drawing.Point(6, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnCjenikKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCjenikKupaca", .Text = "CjenikKupaca", .Location = New System.Drawing.Point(114, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnListaPologa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPologa", .Text = "ListaPologa", .Location = New System.Drawing.Point(222, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnMultyBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMultyBills", .Text = "MultyBills", .Location = New System.Drawing.Point(330, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnRekapSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapSO", .Text = "RekapSO", .Location = New System.Drawing.Point(438, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.btnArtiklRacuniUlazni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuniUlazni", .Text = "ArtiklRacuniUlazni", .Location = New System.Drawing.Point(546, 106), .Size = New System.Drawing.Size(104, 30)}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True}
        Me.panButtonArea = New System.Windows.Forms.Panel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 144}
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnArtiklPonude, Me.btnArtiklRacuni, Me.btnListaDuznika, Me.btnListKupaca, Me.btnRacuniPoKorisnicima, Me.btnRacuniPoNacPlacanja, Me.btnRUC})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnUnsignedBills, Me.btnRekapitulacijaPoArtiklima, Me.btnProdajaPoDanima, Me.btnRekapitulacijaPoGrupamaArtikala, Me.btnRekapAvansa, Me.btnArtikliCjenik, Me.btnRacuniPoNacPlacanjaByDay, Me.btnRekapUtrzaka})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnIOS, Me.btnKarticaKupca, Me.btnProdajaPoMjesecima, Me.btnIRA_GROUP, Me.btnRUC_Artikli_Racuni, Me.btnOtpFakt, Me.btnArtSO, Me.btnDugovanja})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnListBlockedCompanies, Me.btnOtvoreniRacuni, Me.btnNotFacturedOtpremnice, Me.btnRekapitulacijaPoArtiklimaGroup, Me.btnCjenikKupaca, Me.btnListaPologa, Me.btnMultyBills, Me.btnRekapSO})
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnArtiklRacuniUlazni})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.pan1, Me.pan2})
        Me.Controls.Add(Me.panMainArea)
        Me.Controls.Add(Me.panButtonArea)
        Me.ClientSize = New System.Drawing.Size(1000, 104)
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_CHOSE_0"
    End Sub

End Class

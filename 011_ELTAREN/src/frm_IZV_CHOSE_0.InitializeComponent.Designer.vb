Partial Class frm_IZV_CHOSE_0
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnArtiklPonude = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklPonude", .Text = "Artikli po ponudama", .Location = New System.Drawing.Point(288, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 1}
        Me.btnArtiklRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuni", .Text = "Artikli po računima", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 0}
        Me.btnListaDuznika = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaDuznika", .Text = "Lista dužnika", .Location = New System.Drawing.Point(10, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 21}
        Me.btnListKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKupaca", .Text = "Rang lista kupaca", .Location = New System.Drawing.Point(566, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 26}
        Me.btnRacuniPoKorisnicima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoKorisnicima", .Text = "Računi po korisnicima", .Location = New System.Drawing.Point(10, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 9}
        Me.btnRacuniPoNacPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanja", .Text = "Računi po načinu plaćanja", .Location = New System.Drawing.Point(288, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 10}
        Me.btnRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC", .Text = "RUC po računima", .Location = New System.Drawing.Point(10, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 12}
        Me.btnUnsignedBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnUnsignedBills", .Text = "Nefiskalizirani računi", .Location = New System.Drawing.Point(288, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 28}
        Me.btnRekapitulacijaPoArtiklima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklima", .Text = "Rekapitulacija prodaje po artiklima", .Location = New System.Drawing.Point(288, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 4}
        Me.btnProdajaPoDanima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoDanima", .Text = "Prodaja po danima", .Location = New System.Drawing.Point(288, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 7}
        Me.btnRekapitulacijaPoGrupamaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoGrupamaArtikala", .Text = "Rekapitulacija prodaje po grupama artikala", .Location = New System.Drawing.Point(10, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 6}
        Me.btnRekapAvansa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapAvansa", .Text = "Rekapitulacija avansa", .Location = New System.Drawing.Point(10, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 15}
        Me.btnArtikliCjenik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtikliCjenik", .Text = "Cjenik artikala", .Location = New System.Drawing.Point(10, 410), .Size = New System.Drawing.Size(270, 34), .TabIndex = 30}
        Me.btnRacuniPoNacPlacanjaByDay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanjaByDay", .Text = "Načini plaćanja po danima", .Location = New System.Drawing.Point(566, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 11}
        Me.btnRekapUtrzaka = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUtrzaka", .Text = "Rekapitulacija utržaka", .Location = New System.Drawing.Point(288, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 16}
        Me.btnIOS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIOS", .Text = "IOS - izvod otvorenih stavki", .Location = New System.Drawing.Point(10, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 24}
        Me.btnKarticaKupca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKarticaKupca", .Text = "Kartica kupca", .Location = New System.Drawing.Point(288, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 25}
        Me.btnProdajaPoMjesecima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoMjesecima", .Text = "Prodaja po mjesecima", .Location = New System.Drawing.Point(566, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 8}
        Me.btnIRA_GROUP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIRA_GROUP", .Text = "Knjiga IRA - grupirano", .Location = New System.Drawing.Point(566, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 14}
        Me.btnRUC_Artikli_Racuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRUC_Artikli_Racuni", .Text = "RUC po artiklima", .Location = New System.Drawing.Point(288, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 13}
        Me.btnOtpFakt = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOtpFakt", .Text = "Otpremljena i fakturirana roba", .Location = New System.Drawing.Point(10, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 18}
        Me.btnArtSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtSO", .Text = "Artikli po prodajnim nalozima", .Location = New System.Drawing.Point(566, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 2}
        Me.btnDugovanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDugovanja", .Text = "Dugovanja dobavljačima", .Location = New System.Drawing.Point(288, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 22}
        Me.btnListBlockedCompanies = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListBlockedCompanies", .Text = "Lista blokiranih tvrtki", .Location = New System.Drawing.Point(10, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 27}
        Me.btnOtvoreniRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnOtvoreniRacuni", .Text = "Otvoreni računi i zaduženja", .Location = New System.Drawing.Point(566, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 23}
        Me.btnNotFacturedOtpremnice = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnNotFacturedOtpremnice", .Text = "Nefakturirane otpremnice", .Location = New System.Drawing.Point(288, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 19}
        Me.btnRekapitulacijaPoArtiklimaGroup = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklimaGroup", .Text = "Rekapitulacija prodaje po artiklima - grupe", .Location = New System.Drawing.Point(566, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 5}
        Me.btnCjenikKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnCjenikKupaca", .Text = "Cjenici kupaca", .Location = New System.Drawing.Point(288, 410), .Size = New System.Drawing.Size(270, 34), .TabIndex = 31}
        Me.btnListaPologa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPologa", .Text = "Lista pologa", .Location = New System.Drawing.Point(566, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 29}
        Me.btnMultyBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnMultyBills", .Text = "Zbirni računi ambalaže", .Location = New System.Drawing.Point(566, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 20}
        Me.btnRekapSO = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapSO", .Text = "Rekapitulacija naloga", .Location = New System.Drawing.Point(566, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 17}
        Me.btnArtiklRacuniUlazni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuniUlazni", .Text = "Artikli po ulaznim računima", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 3}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1, .AutoScroll = True}
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnArtiklRacuni, Me.btnArtiklPonude, Me.btnArtSO, Me.btnArtiklRacuniUlazni, Me.btnRekapitulacijaPoArtiklima, Me.btnRekapitulacijaPoArtiklimaGroup, Me.btnRekapitulacijaPoGrupamaArtikala, Me.btnProdajaPoDanima})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnProdajaPoMjesecima, Me.btnRacuniPoKorisnicima, Me.btnRacuniPoNacPlacanja, Me.btnRacuniPoNacPlacanjaByDay, Me.btnRUC, Me.btnRUC_Artikli_Racuni, Me.btnIRA_GROUP, Me.btnRekapAvansa})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRekapUtrzaka, Me.btnRekapSO, Me.btnOtpFakt, Me.btnNotFacturedOtpremnice, Me.btnMultyBills, Me.btnListaDuznika, Me.btnDugovanja, Me.btnOtvoreniRacuni})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnIOS, Me.btnKarticaKupca, Me.btnListKupaca, Me.btnListBlockedCompanies, Me.btnUnsignedBills, Me.btnListaPologa, Me.btnArtikliCjenik, Me.btnCjenikKupaca})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(860, 500)
        Me.Text = "Izvještaji - veleprodaja"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_CHOSE_0"
    End Sub

End Class

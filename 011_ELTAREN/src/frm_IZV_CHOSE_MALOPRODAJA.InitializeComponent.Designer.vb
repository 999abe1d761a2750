Partial Class frm_IZV_CHOSE_MALOPRODAJA
    Private panButtonArea As System.Windows.Forms.FlowLayoutPanel
    Private panMainArea As System.Windows.Forms.Panel

    ' The layout of this form was not kept: the controls are laid out here in columns, each field beside
    ' the label that names it, in their tab order; buttons in a bar.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pan1 = New System.Windows.Forms.Panel() With {.Name = "pan1"}
        Me.pan2 = New System.Windows.Forms.Panel() With {.Name = "pan2"}
        Me.GroupBox5 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox5"}
        Me.GroupBox1 = New System.Windows.Forms.GroupBox() With {.Name = "GroupBox1"}
        Me.btnClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnClose", .Text = "&Zatvori", .Size = New System.Drawing.Size(90, 30), .TabIndex = 0}
        Me.btnRacuniPoKorisnicima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoKorisnicima", .Text = "Računi po korisnicima", .Location = New System.Drawing.Point(288, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 10}
        Me.btnRacuniPoNacPlacanja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanja", .Text = "Računi po načinu plaćanja", .Location = New System.Drawing.Point(566, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 11}
        Me.btnZapisnik_o_PromjeniCijena = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnZapisnik_o_PromjeniCijena", .Text = "Zapisnik o promjeni cijena", .Location = New System.Drawing.Point(10, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 6}
        Me.btnKnjigaPopisa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPopisa", .Text = "Knjiga popisa", .Location = New System.Drawing.Point(288, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 4}
        Me.btnListaPologa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListaPologa", .Text = "Lista pologa", .Location = New System.Drawing.Point(566, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 2}
        Me.btnDnevniBlagajnickiIzvjestaj = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDnevniBlagajnickiIzvjestaj", .Text = "Dnevni blagajnički izvještaj", .Location = New System.Drawing.Point(10, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 0}
        Me.btnPrintEtikete = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnPrintEtikete", .Text = "Ispis etiketa", .Location = New System.Drawing.Point(566, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 8}
        Me.btnRekapUtrzak = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUtrzak", .Text = "Rekapitulacija utržaka", .Location = New System.Drawing.Point(288, 10), .Size = New System.Drawing.Size(270, 34), .TabIndex = 1}
        Me.btnUnsignedBills = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnUnsignedBills", .Text = "Nefiskalizirani računi", .Location = New System.Drawing.Point(288, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 13}
        Me.btnArtNeuskl = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtNeuskl", .Text = "Neusklađeni artikli", .Location = New System.Drawing.Point(566, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 23}
        Me.btbRUC = New Infragistics.Win.Misc.UltraButton() With {.Name = "btbRUC", .Text = "RUC po računima", .Location = New System.Drawing.Point(10, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 21}
        Me.btnRekap_R1 = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekap_R1", .Text = "Rekapitulacija računa", .Location = New System.Drawing.Point(10, 130), .Size = New System.Drawing.Size(270, 34), .TabIndex = 9}
        Me.btnKnjigaPrometa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPrometa", .Text = "Knjiga prometa", .Location = New System.Drawing.Point(10, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 3}
        Me.btnRekapitulacijaPoArtiklimaPP = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoArtiklimaPP", .Text = "Rekapitulacija prodaje po artiklima", .Location = New System.Drawing.Point(10, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 15}
        Me.btnProdajaPoDanima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoDanima", .Text = "Prodaja po danima", .Location = New System.Drawing.Point(288, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 19}
        Me.btnRekapitulacijaPoGrupamaArtikala = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapitulacijaPoGrupamaArtikala", .Text = "Rekapitulacija prodaje po grupama artikala", .Location = New System.Drawing.Point(288, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 16}
        Me.UltraButton2 = New Infragistics.Win.Misc.UltraButton() With {.Name = "UltraButton2", .Text = "Rekapitulacija popusta", .Location = New System.Drawing.Point(10, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 18}
        Me.btnListKupaca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnListKupaca", .Text = "Rang lista kupaca", .Location = New System.Drawing.Point(566, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 29}
        Me.btnRekapAvansa = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapAvansa", .Text = "Rekapitulacija avansa", .Location = New System.Drawing.Point(10, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 27}
        Me.btnRacuniPoNacPlacanjaByDay = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRacuniPoNacPlacanjaByDay", .Text = "Načini plaćanja po danima", .Location = New System.Drawing.Point(10, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 12}
        Me.btnKarticaKupca = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKarticaKupca", .Text = "Kartica kupca", .Location = New System.Drawing.Point(288, 410), .Size = New System.Drawing.Size(270, 34), .TabIndex = 31}
        Me.btnIOS = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnIOS", .Text = "IOS - izvod otvorenih stavki", .Location = New System.Drawing.Point(10, 410), .Size = New System.Drawing.Size(270, 34), .TabIndex = 30}
        Me.btnProdajaPoMjesecima = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnProdajaPoMjesecima", .Text = "Prodaja po mjesecima", .Location = New System.Drawing.Point(566, 250), .Size = New System.Drawing.Size(270, 34), .TabIndex = 20}
        Me.btnZaduzenja = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnZaduzenja", .Text = "Zaduženja", .Location = New System.Drawing.Point(288, 370), .Size = New System.Drawing.Size(270, 34), .TabIndex = 28}
        Me.btnBillClose = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnBillClose", .Text = "Administracija računa", .Location = New System.Drawing.Point(566, 170), .Size = New System.Drawing.Size(270, 34), .TabIndex = 14}
        Me.UltraButton1 = New Infragistics.Win.Misc.UltraButton() With {.Name = "UltraButton1", .Text = "RUC po artiklima", .Location = New System.Drawing.Point(288, 290), .Size = New System.Drawing.Size(270, 34), .TabIndex = 22}
        Me.btnDnevnaPromjenaCijena = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnDnevnaPromjenaCijena", .Text = "Dnevne promjene cijena", .Location = New System.Drawing.Point(288, 90), .Size = New System.Drawing.Size(270, 34), .TabIndex = 7}
        Me.btnArtikliCjenik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtikliCjenik", .Text = "Cjenik artikala", .Location = New System.Drawing.Point(566, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 26}
        Me.btnRekapUvoznik = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnRekapUvoznik", .Text = "Rekapitulacija prodaje - Uvoznik", .Location = New System.Drawing.Point(566, 210), .Size = New System.Drawing.Size(270, 34), .TabIndex = 17}
        Me.btnArtiklRacuni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuni", .Text = "Artikli po računima", .Location = New System.Drawing.Point(10, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 24}
        Me.btnKnjigaPopisaGroupDoc = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnKnjigaPopisaGroupDoc", .Text = "Knjiga popisa - grupirano po dokumentu", .Location = New System.Drawing.Point(566, 50), .Size = New System.Drawing.Size(270, 34), .TabIndex = 5}
        Me.btnArtiklRacuniUlazni = New Infragistics.Win.Misc.UltraButton() With {.Name = "btnArtiklRacuniUlazni", .Text = "Artikli po ulaznim računima", .Location = New System.Drawing.Point(288, 330), .Size = New System.Drawing.Size(270, 34), .TabIndex = 25}
        Me.panButtonArea = New System.Windows.Forms.FlowLayoutPanel() With {.Name = "panButtonArea", .Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 42, .Padding = New System.Windows.Forms.Padding(3), .TabIndex = 0}
        Me.panMainArea = New System.Windows.Forms.Panel() With {.Name = "panMainArea", .Dock = System.Windows.Forms.DockStyle.Fill, .TabIndex = 1, .AutoScroll = True}
        Me.panButtonArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnDnevniBlagajnickiIzvjestaj, Me.btnRekapUtrzak, Me.btnListaPologa, Me.btnKnjigaPrometa, Me.btnKnjigaPopisa, Me.btnKnjigaPopisaGroupDoc, Me.btnZapisnik_o_PromjeniCijena, Me.btnDnevnaPromjenaCijena})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnPrintEtikete, Me.btnRekap_R1, Me.btnRacuniPoKorisnicima, Me.btnRacuniPoNacPlacanja, Me.btnRacuniPoNacPlacanjaByDay, Me.btnUnsignedBills, Me.btnBillClose, Me.btnRekapitulacijaPoArtiklimaPP})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRekapitulacijaPoGrupamaArtikala, Me.btnRekapUvoznik, Me.UltraButton2, Me.btnProdajaPoDanima, Me.btnProdajaPoMjesecima, Me.btbRUC, Me.UltraButton1, Me.btnArtNeuskl})
        Me.panMainArea.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnArtiklRacuni, Me.btnArtiklRacuniUlazni, Me.btnArtikliCjenik, Me.btnRekapAvansa, Me.btnZaduzenja, Me.btnListKupaca, Me.btnIOS, Me.btnKarticaKupca})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.panMainArea, Me.panButtonArea})
        Me.ClientSize = New System.Drawing.Size(860, 500)
        Me.Text = "Izvještaji - maloprodaja"
        Me.KeyPreview = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frm_IZV_CHOSE_MALOPRODAJA"
    End Sub

End Class

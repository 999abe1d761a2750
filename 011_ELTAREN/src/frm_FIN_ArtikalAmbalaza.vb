' Edits one packaging row for an article: the packaging article is picked from a list dialog, the
' unit count is typed in, and save inserts or updates the row. The caller builds the form with the
' owning article's ID, then calls SetMode(3) for a new row or LoadData for an existing one before
' showing it. m_ArticalAmbalaza is the state shared by the picker, LoadData and save.
#Region "Imports"
Imports DRATATO
Imports DRATATO.mod_Global
Imports DRATATO.Mod_Main
#End Region

''' <summary>
''' Packaging of an article (FIN_ArticalAmbalaza): the packaging article and how many units of the article one
''' package holds. New(iArtID) binds a new row to the article (SetMode(3)); LoadData edits an existing row.
''' ISChanged and m_ArticalAmbalaza go back to frm_ITEM_LIST.
''' </summary>
Public Class frm_FIN_ArtikalAmbalaza

    Public ISChanged As Boolean = False
    Public m_ArticalAmbalaza As New FIN_ArticalAmbalaza
    ''' <summary>
    ''' Used only to stamp the owning article onto a new row in SetMode(3); LoadData leaves it
    ''' untouched.
    ''' </summary>
    Private m_ART_ID As Integer

    Public Sub New(ByVal iArtID As Integer)
        InitializeComponent()
        m_ART_ID = iArtID
    End Sub

    Public Sub SetMode(ByVal iMode As Integer)
        If iMode = 3 Then
            ' A fresh object has no ID yet, so btnSave inserts it rather than updating.
            m_ArticalAmbalaza = New FIN_ArticalAmbalaza
            m_ArticalAmbalaza.ART_ID = m_ART_ID
            txtCount.Text = "1"
            Me.Text = "Nova ambalaža artikla"
        End If
    End Sub

    Public Sub LoadData(ByVal oItem As FIN_ArticalAmbalaza)
        m_ArticalAmbalaza = oItem
        lblAmbalaza.Text = If(oItem.ART_SIFRA_AMB, "") & " " & If(oItem.ART_NAZIV_AMB, "")
        txtCount.Text = DoubleToString(oItem.COUNT_ART_IN_AMBALAZA)
    End Sub

    Private Sub frm_FIN_ArtikalAmbalaza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Var_Color_FormBackground
        pan1.BackColor = Var_Color_PanelBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

    Private Sub btnAmbalaza_Click(sender As Object, e As EventArgs) Handles btnAmbalaza.Click
        Try
            Dim oList As New frm_FIN_ArticleList(True)
            ' AndAlso reads CHOSED_ID only after OK; a non-positive ID keeps the current packaging
            ' choice.
            If oList.ShowDialog() = DialogResult.OK AndAlso oList.CHOSED_ID > 0 Then
                m_ArticalAmbalaza.ART_ID_AMBALAZA = oList.CHOSED_ID
                m_ArticalAmbalaza.ART_SIFRA_AMB = oList.CHOSED_CODE
                m_ArticalAmbalaza.ART_NAZIV_AMB = oList.CHOSED_NAME
                lblAmbalaza.Text = oList.CHOSED_CODE & " " & oList.CHOSED_NAME
            End If
            ' ShowDialog does not dispose the form on close, so it is disposed here.
            oList.Dispose()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Saves the row; refuses a missing packaging article, the article itself, and a count that is not above zero.</summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Dim dCount As Double
            If m_ArticalAmbalaza.ART_ID_AMBALAZA = 0 Or m_ArticalAmbalaza.ART_ID_AMBALAZA = m_ArticalAmbalaza.ART_ID Then
                MessageBox.Show("Odaberite artikal ambalaže!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Text such as "0", "-2" or "abc" is refused and focus returns to the count box.
            If Not Double.TryParse(txtCount.Text.Trim, dCount) OrElse dCount <= 0 Then
                MessageBox.Show("Unesite ispravnu količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCount.Focus()
                Exit Sub
            End If
            m_ArticalAmbalaza.COUNT_ART_IN_AMBALAZA = dCount
            ' A row without an ID is new and is inserted; a row loaded with an ID is updated.
            If m_ArticalAmbalaza.ID = 0 Then
                m_ArticalAmbalaza.Insert()
            Else
                m_ArticalAmbalaza.Update()
            End If
            ' Set only after a successful save, so closing through btnClose leaves it False.
            ISChanged = True
            Me.Close()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class

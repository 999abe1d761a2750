''' <summary>
''' Touch screen article picker: a button for every article group that has articles of the list type, and a button for
''' every active article of the chosen group. A touch raises ArticleChosed(ART_ID, quantity) and the list stays open
''' for the next one. List types as frm_FIN_ArticleList's (5: goods and materials, 2: services, 4: sales, 7: all).
''' </summary>
Public Class frm_FIN_ArticleList_TOUCH

    ''' <summary>
    ''' Raised once per accepted touch: iID is the article's ART_ID taken from the button Tag, and
    ''' dCount is the quantity from neCount, which is never 0.
    ''' </summary>
    Public Event ArticleChosed(ByVal iID As Integer, ByVal dCount As Double)

    Private m_ListType As Integer
    Private m_dvArticles As DataView

    Public Sub New(ByVal iListType As Integer)
        InitializeComponent()
        m_ListType = iListType
        neCount.Value = 1
        Try
            ' The shared article table is fetched from the database only the first time; later
            ' lists filter that same table. If loading fails, the error is shown and the form
            ' opens with no buttons.
            If G_Articles Is Nothing Then
                Dim oDAL As New DAL_DB_FINANCE(G_ConString)
                G_Articles = oDAL.FIN_ARTIKLI_GetAll()
            End If
            m_dvArticles = New DataView(G_Articles)
            LoadGroups()
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    ''' <summary>Whether an article row belongs on this list (type and active).</summary>
    Private Function Fits(ByVal r As DataRowView) As Boolean
        Dim bRoba As Boolean = CBool(If(GetValue(r, "ART_IS_ROBA"), False))
        Dim bUsluga As Boolean = CBool(If(GetValue(r, "ART_IS_USLUGA"), False))
        Dim bMaterijal As Boolean = CBool(If(GetValue(r, "ART_IS_MATERIJAL"), False))
        ' A missing type flag counts as false, but a missing active flag counts as active.
        If Not CBool(If(GetValue(r, "ART_ACTIVE"), True)) Then Return False
        Select Case m_ListType
            Case frm_FIN_ArticleList.LIST_ROBA : Return bRoba
            Case frm_FIN_ArticleList.LIST_USLUGE : Return bUsluga
            Case frm_FIN_ArticleList.LIST_MATERIJAL : Return bMaterijal
            Case frm_FIN_ArticleList.LIST_PRODAJA : Return bRoba Or bUsluga
            Case frm_FIN_ArticleList.LIST_SKLADISTE : Return bRoba Or bMaterijal
            ' Any list type not named above, including "all", shows every active article.
            Case Else : Return True
        End Select
    End Function

    ''' <summary>
    ''' Every button is 64 pixels high. Groups use width 170 and articles width 150, and Tag carries
    ''' the group ID or the ART_ID.
    ''' </summary>
    Private Function NewTouchButton(ByVal sText As String, ByVal oTag As Object, ByVal iWidth As Integer) As Button
        Dim b As New Button
        b.Text = sText
        b.Tag = oTag
        b.Size = New Size(iWidth, 64)
        b.Font = New Font("Tahoma", 10.0!, FontStyle.Bold)
        b.BackColor = Color.White
        Return b
    End Function

    ''' <summary>One button per group with articles on the list; articles without a group come under "Ostalo".</summary>
    Private Sub LoadGroups()
        flpGroups.Controls.Clear()
        ' Sorted by name, so group buttons appear alphabetically. The first row seen for a name
        ' decides that button's group ID, and a missing group ID becomes 0.
        Dim oGroups As New SortedDictionary(Of String, Integer)
        For Each r As DataRowView In m_dvArticles
            If Not Fits(r) Then Continue For
            Dim sGroup As String = GetStringValue(r, "AG_NAME")
            If sGroup = "" Then sGroup = "Ostalo"
            If Not oGroups.ContainsKey(sGroup) Then oGroups.Add(sGroup, CInt(If(GetValue(r, "ART_GROUP_ID"), 0)))
        Next
        For Each oGroup As KeyValuePair(Of String, Integer) In oGroups
            Dim b As Button = NewTouchButton(oGroup.Key, oGroup.Value, 170)
            AddHandler b.Click, AddressOf Group_Click
            flpGroups.Controls.Add(b)
        Next
        ' The first group is selected at once, so articles show as soon as the form opens.
        If flpGroups.Controls.Count > 0 Then Group_Click(flpGroups.Controls(0), EventArgs.Empty)
    End Sub

    Private Sub Group_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim iGroupID As Integer = CInt(DirectCast(sender, Button).Tag)
        For Each c As Control In flpGroups.Controls
            c.BackColor = If(c Is sender, Color.LightSteelBlue, Color.White)
        Next
        flpArticles.Controls.Clear()
        For Each r As DataRowView In m_dvArticles
            If Not Fits(r) Then Continue For
            ' Rows are matched by group ID, not name, so "Ostalo" with ID 0 lists articles whose
            ' group ID is empty or 0.
            If CInt(If(GetValue(r, "ART_GROUP_ID"), 0)) <> iGroupID Then Continue For
            Dim b As Button = NewTouchButton(GetStringValue(r, "ART_NAZIV"), CInt(GetValue(r, "ART_ID")), 150)
            AddHandler b.Click, AddressOf Article_Click
            flpArticles.Controls.Add(b)
        Next
    End Sub

    Private Sub Article_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dCount As Double = 0
            ' An empty value counts as 0, so the touch is refused with a message.
            If neCount.Value IsNot Nothing AndAlso neCount.Value IsNot DBNull.Value Then dCount = CDbl(neCount.Value)
            If dCount = 0 Then
                MessageBox.Show("Unesite količinu!", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim b As Button = DirectCast(sender, Button)
            ' Handlers run before the label and quantity change. If one throws, the error is shown
            ' and the quantity entered stays as it was.
            RaiseEvent ArticleChosed(CInt(b.Tag), dCount)
            lblLast.Text = "Dodano: " & b.Text & " x " & DoubleToString(dCount)
            ' The quantity goes back to 1, so the next touch defaults to one piece.
            neCount.Value = 1
        Catch ex As Exception
            SHOW_EXCEPTION_MESSAGE(ex.Message)
        End Try
    End Sub

    Private Sub frm_FIN_ArticleList_TOUCH_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.BackColor = Var_Color_FormBackground
        pan2.BackColor = Var_Color_PanelBackground
    End Sub

End Class

' Loads the membership settings from the database when the object is constructed. The first row of
' the first table fills the public fields through SetData, and tables 1 to 3 go into global tables
' for membership types, titles and terminals. Construction throws when the first table is empty,
' so every created instance carries a settings row. The organization fields are then copied from
' the local settings object rather than from that row.
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports DRATATO


Public Class MEM_Postavke_System
    Public CARD_TEMPLATE_PATH As String
    'GROUPS INFO ->
    Public GROUP_ID As Integer
    Public GROUP As String
    Public MULTI_UMBRELLA_COMPANIES As Boolean
    Public ALLOW_MEM_IDENTIFICATION_CHANGE As Boolean
    Public OPTION_1_ACTIVE As Boolean
    Public OPTION_1_TEXT As String
    Public MEM_ORGANIZATION_ID As Integer
    Public MEM_ORGANIZATION As String
    Public REGISTER_ONLY_ENTERANCE As Boolean
    Public IS_VALIDATION_DATE_MANDATORY As Boolean
    Public UNIQUE_CONTACT As Boolean
    Public HAVE_PREFIX As Boolean
    Public ZATVARANJA_PERIOD_START_NOW As Boolean

    ''' <summary>
    ''' Any failure is rethrown as a plain Exception with the same message and inner exception, so
    ''' callers see only that type.
    ''' </summary>
    Public Sub New()
        Try
            Dim roloTEMS As DataSet
            Dim roDal As New DAL_DB_CLANARINE(G_ConString)
            roloTEMS = roDal.MEM_Get_Membership_SETTINGS()

            ' Only the first row is read; any further rows are ignored.
            If roloTEMS.Tables(0).Rows.Count > 0 Then
                Me.SetData(roloTEMS.Tables(0).Rows(0))
            Else
                Throw New Exception("NEMA POSTAVKI!")
            End If

            ' Each of these lines runs the settings query again and keeps one table of that
            ' result, so the query must return at least four tables.
            G_MEMBERSHIPS_TYPES = roDal.MEM_Get_Membership_SETTINGS().Tables(1)
            G_MEMBERSHIPS_TITLES = roDal.MEM_Get_Membership_SETTINGS().Tables(2)
            G_MEMBERSHIP_TERMINALS = roDal.MEM_Get_Membership_SETTINGS().Tables(3)

            ' This runs after SetData, which never fills these two fields.
            MEM_ORGANIZATION_ID = G_Postavke_LOCAL.MEM_ORGANIZATION_ID
            MEM_ORGANIZATION = G_Postavke_LOCAL.MEM_ORGANIZATION

        Catch ex As Exception
            Throw New Exception(ex.Message, ex.InnerException)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the row's columns into the fields by column name; only OPTION_1_TEXT is read through
    ''' GetStringValue.
    ''' </summary>
    Public Sub SetData(roTeamRow As Object)
        Try
            Me.GROUP = GetValue(roTeamRow, "NAME")
            Me.GROUP_ID = GetValue(roTeamRow, "MP_GROUP_ID")
            Me.CARD_TEMPLATE_PATH = GetValue(roTeamRow, "MP_CARD_TEMPLATE_PATH")
            Me.MULTI_UMBRELLA_COMPANIES = GetValue(roTeamRow, "MP_MULTI_UMBRELLA_COMPANIES")
            Me.ALLOW_MEM_IDENTIFICATION_CHANGE = GetValue(roTeamRow, "MP_ALLOW_MEM_IDENTIFICATION_CHANGE")
            Me.OPTION_1_ACTIVE = GetValue(roTeamRow, "MP_OPTION_1_ACTIVE")
            Me.OPTION_1_TEXT = GetStringValue(roTeamRow, "MP_OPTION_1_TEXT")
            Me.REGISTER_ONLY_ENTERANCE = GetValue(roTeamRow, "MP_REGISTER_ONLY_ENTERANCE")
            Me.IS_VALIDATION_DATE_MANDATORY = GetValue(roTeamRow, "MP_IS_VALIDATION_DATE_MANDATORY")
            Me.UNIQUE_CONTACT = GetValue(roTeamRow, "MP_UNIQUE_CONTACT")
            Me.HAVE_PREFIX = GetValue(roTeamRow, "MP_HAVE_PREFIX")
            Me.ZATVARANJA_PERIOD_START_NOW = GetValue(roTeamRow, "MP_ZATVARANJA_PERIOD_START_NOW")
        Catch ex As Exception
            ' Shown, then rethrown so a partly filled settings object fails construction.
            Show_Exception_Message(ex.Message)
            Throw
        End Try
    End Sub

End Class

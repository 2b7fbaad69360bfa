Option Explicit On
Imports Microsoft.WindowsCE.Forms

Public Class frmSearchPlace

    ' **********************************************************************************
    ' Class variables
    ' **********************************************************************************

#Region "   Class Variables"

    'is set true, if the user selects "Cancel"
    Private bolClickedCancel As Boolean = False

    'these two strings will save the new longitude and latitude position of the searched place
    Private strLongitude As String
    Private strLatitude As String

#End Region

    ' **********************************************************************************
    ' Properties
    ' **********************************************************************************

#Region "   Properties"

    ''' <summary>
    ''' It returns True, if the user doesn't want to change the search place and presses cancel
    ''' </summary>
    Public ReadOnly Property ClickedCancel() As Boolean
        Get
            ' This is False unless Cancel was the last menu item clicked.
            Return bolClickedCancel
        End Get
    End Property

    ''' <summary>
    ''' It returns this longitude value the user clicked on.
    ''' </summary>
    Public ReadOnly Property Longitude() As String
        Get
            ' This is Nothing until Select is clicked, and "ERROR" when the grid cell could not be
            ' read.
            Return strLongitude
        End Get
    End Property

    ''' <summary>
    ''' It returns this latitude value the user clicked on.
    ''' </summary>
    Public ReadOnly Property Latitude() As String
        Get
            Return strLatitude
        End Get
    End Property

#End Region

    ' **********************************************************************************
    ' Functions and Subs (Form events)
    ' **********************************************************************************

#Region "   Functions and Subs (Form events)"

    ''' <summary>
    ''' It searches for all places in the sqlite database
    ''' </summary>
    Private Sub btSearchPlace_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSearchPlace.Click

        'get all important variables
        Dim datSearch As New DataTable
        Cursor.Current = Cursors.WaitCursor

        'create the sql command
        Dim sqlCon As New Data.SQLite.SQLiteConnection(GetConnectionString)
        ' Column aliases come from the localized string resources, so the grid headers follow the
        ' UI language.
        Dim sqlAll As New Data.SQLite.SQLiteCommand("SELECT col_1 AS [" & My.Resources.Strings.strCountry _
                                          & "], col_2 AS [" & My.Resources.Strings.strPostalCode _
                                          & "], col_3 AS [" & My.Resources.Strings.strPlace _
                                          & "], col_4 AS [" & My.Resources.Strings.strState _
                                          & "], col_9 AS [" & My.Resources.Strings.strLatitude _
                                          & "], col_10 AS [" & My.Resources.Strings.strLongitude _
                                          & "] FROM Places WHERE col_2 LIKE @search OR col_3 LIKE @search", sqlCon)
        ' The wildcards on both sides match the text anywhere in the postal code or place name.
        ' One parameter serves both LIKE tests.
        sqlAll.Parameters.AddWithValue("@search", "%" & tbSearchPlace.Text & "%")

        'read the table
        Try
            sqlCon.Open()
            Dim sqlReader As Data.SQLite.SQLiteDataReader = sqlAll.ExecuteReader
            ' Load reads the whole result into the table, so the grid keeps its rows after the
            ' connection closes below.
            datSearch.Load(sqlReader)

            'load datagrid
            dgSearchPlace.DataSource = datSearch
        Finally
            'close database
            sqlCon.Close()
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Function GetConnectionString() As String

        Dim strDBpath As String
        Dim strFilename As String

        'get the path to the database file
        strDBpath = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "PlaceSearchPath", "emptykey")

        'get the filename of the wanted db file
        strFilename = strDBpath & "\" & frmSetCenter.WhatCountry & ".sqlite"
        ' For example, path "\Places" and country "DE" give "Data Source = \Places\DE.sqlite".
        ' There is one database file per country.
        Return "Data Source = " & strFilename

    End Function

#Region "      Click an item in menu"
    ''' <summary>
    ''' Loads the new longitude and latitude of that place and closes the form
    ''' </summary>
    Private Sub miSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSelect.Click

        'try to get the longitude and latitude value and save them
        Try
            ' Index 5 is the sixth SELECT column (col_10, longitude). If no row exists or the cell
            ' is not a String, the value becomes "ERROR", so reordering the SELECT columns breaks
            ' both indexes.
            strLongitude = DirectCast(dgSearchPlace(dgSearchPlace.CurrentRowIndex, 5), String)
        Catch ex As Exception
            strLongitude = "ERROR"
        End Try
        Try
            ' Index 4 is col_9, the latitude column.
            strLatitude = DirectCast(dgSearchPlace(dgSearchPlace.CurrentRowIndex, 4), String)
        Catch ex As Exception
            strLatitude = "ERROR"
        End Try
        ' Selecting always reports "not cancelled", even when both values are "ERROR".
        bolClickedCancel = False

        'close the form
        Me.Close()

    End Sub

    ''' <summary>
    ''' If the user wants to cancel the changing of the search point
    ''' </summary>
    Private Sub miCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCancel.Click

        'set the clickedcancel value true and close the form
        bolClickedCancel = True
        Me.Close()

    End Sub

#End Region

    ''' <summary>
    ''' sets focus on the textbox
    ''' </summary>
    Private Sub frmSearchPlace_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbSearchPlace.Focus()
    End Sub

    ''' <summary>
    ''' If the user switched the device orientation, then resize the panels
    ''' </summary>
    Private Sub frmSearchPlace_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        pnlBackground.Height = Me.ClientRectangle.Height

    End Sub

#End Region

End Class

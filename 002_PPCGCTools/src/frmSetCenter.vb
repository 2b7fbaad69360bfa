' A dialog that lets the user choose a map center: the selected cache, typed coordinates, or a
' place from a country list. The list is built on load from the .sqlite files in a folder read
' from the saved settings. After the form closes, the caller reads the chosen mode, country,
' hemispheres, coordinate text and ClickedCancel through the read-only properties. The form is
' moved by dragging, and a button toggles the input panel.
Imports System.IO

Public Class frmSetCenter
Private Enum CPTyp
    Normal = 1
    Interchanged = 2
    Removed = 3
End Enum
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    'ClickedCancel is True, if the User clicked on Cancel
    Dim bolClickedCancel As Boolean = False

#Region "Properties"


    Public WriteOnly Property CaptionTitle() As String
        Set(ByVal Value As String)
            Caption.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the first checked option, in this order, and an empty string when none is checked.
    ''' </summary>
    Public ReadOnly Property WhatCenter() As String
        Get
            If rbSelectedCache.Checked Then
                Return "SelectedCache"
            ElseIf rbCoordinates.Checked Then
                Return "Coordinates"
            ElseIf rbPlace.Checked Then
                Return "Place"
            Else
                Return ""
            End If
        End Get
    End Property

    Public ReadOnly Property WhatCountry() As String
        Get
            Return cbCountries.Text
        End Get
    End Property
    Public ReadOnly Property GetNS() As String
        Get
            Return cbCenterNS.Text.ToString
        End Get
    End Property
    Public ReadOnly Property GetEW() As String
        Get
            Return cbCenterEW.Text.ToString
        End Get

    End Property

    Public ReadOnly Property GetCoordinateNS() As String
        Get
            ' Underscores in the typed text become zeros, so "12.3__" is returned as "12.300".
            Return Replace(tbMinDecNS.Text, "_", "0")
        End Get
    End Property
    Public ReadOnly Property GetCoordinateEW() As String
        Get
            Return Replace(tbMinDecEW.Text, "_", "0")
        End Get

    End Property
    Public ReadOnly Property ClickedCancel() As Boolean
        Get
            Return bolClickedCancel
        End Get
    End Property

#End Region


    Private Sub frmSetCenter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' The offset is scaled by VGAFactor, so (10,30) becomes (20,60) on a high-DPI screen.
        Location = New Point(10 * VGAFactor, 30 * VGAFactor)

        Dim strPlaceSearchPath As String = ""
        strPlaceSearchPath = SaveLoadSettings2.SaveLoadSettings(SaveLoadSettings2.LoadSaveTyp2.Load, "PlaceSearchPath", "emptykey")
        ' A missing setting is turned into an empty string, so the EndsWith call below has a
        ' string to work on.
        If strPlaceSearchPath = Nothing Then strPlaceSearchPath = ""

        ' A trailing backslash is dropped because one is appended again below. "C:\Places\"
        ' becomes "C:\Places".
        If strPlaceSearchPath.EndsWith("\") Then strPlaceSearchPath = Strings.Left(strPlaceSearchPath, strPlaceSearchPath.Length - 1)

        If Directory.Exists(strPlaceSearchPath) Then
            Try
                Dim DI As DirectoryInfo
                Dim FI As FileInfo
                DI = New DirectoryInfo(strPlaceSearchPath & "\")
                cbCountries.Items.Clear()
                ' Any exception ends the loop silently and keeps whatever entries were already
                ' added.
                For Each FI In DI.GetFiles("*.sqlite")
                    AddCountryToCombobox(FI.Name.ToString)

                Next

            Catch ex As Exception

            End Try


        Else
            ' Without the folder, the place option cannot be chosen.
            rbPlace.Enabled = False
            cbCountries.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The ".sqlite" suffix is removed, so "Germany.sqlite" is listed as "Germany". Index 0 is
    ''' reselected on every call, so the first file listed stays selected.
    ''' </summary>
    Private Sub AddCountryToCombobox(ByVal country As String)
        cbCountries.Items.Add(Replace(country, ".sqlite", ""))
        If cbCountries.Items.Count > 0 Then
            cbCountries.Enabled = True
            rbPlace.Enabled = True

            cbCountries.SelectedIndex = 0
        Else
            cbCountries.Enabled = False
            rbPlace.Enabled = False

        End If
    End Sub

#Region "Window-Move"
    Private Xdif As Integer
    Private Ydif As Integer
    Private Sub frmSetCenter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Xdif = e.X
        Ydif = e.Y
    End Sub
    Private Sub frmSetCenter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' The form moves by the drag distance. A press at (5,5) and a release at (25,15) move it
        ' 20 right and 10 down.
        Location = New Point(Location.X + e.X - Xdif, Location.Y + e.Y - Ydif)
    End Sub
#End Region

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        bolClickedCancel = False
        Me.Close()
    End Sub

    Public Function VGAFactor() As Integer

        ' An auto-scale height above 96 is treated as a high-DPI screen.
        If Me.CurrentAutoScaleDimensions.Height > 96 Then
            Return 2
        Else
            Return 1
        End If
    End Function

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        bolClickedCancel = True
        Me.Close()
    End Sub

    Private Sub cbCountries_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCountries.GotFocus
        ' Focusing the country list also selects the place option, so the chosen country is used.
        rbPlace.Checked = True
    End Sub


    Private Sub btSIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSIP.Click
        If InputPanel1.Enabled = True Then
            InputPanel1.Enabled = False
        Else
            InputPanel1.Enabled = True
        End If
    End Sub
End Class

''' <summary>
''' A settings form that edits a video configuration file kept in a default profile folder under the
''' user's Personal folder. On load it resets every control to its defaults and then overlays
''' whatever values the file holds. The Generate button writes every control back as "key value"
''' lines in the same format. The overall-quality combo and the detail controls drive each other:
''' choosing Low, Medium or High applies a preset to every detail control, and any later change to a
''' detail control inserts a "Custom" entry at the top of the overall list and selects it. The
''' shared flag boolDontTrigger silences that switch while the file is loaded and while a preset is
''' applied.
''' </summary>
Public Class frmMain

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the form on the calling thread's message loop until it closes.
        Application.Run(New frmMain())
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Properties
    Dim strResolution As String = "800x600@60Hz"
    ''' <summary>
    ''' Holds the scheme digit that is written to the file. SaveFile maps Low to 0, Medium to 1,
    ''' High to 2 and Custom to 3, and LoadFile reads the same digits back.
    ''' </summary>
    Dim strVideoOptionScheme As String = "1"

    ''' <summary>
    ''' The path ends in a backslash, so the file name is appended directly in LoadFile and
    ''' SaveFile.
    ''' </summary>
    Dim strDefaultProfileDirectoryName As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Battlefield 2 Demo\Profiles\Default\"
    Dim strVideoFileName As String = "video.con"

    'Globals
    Dim boolDontTrigger As Boolean = True

    ''' <summary>
    ''' boolDontTrigger starts as True. That makes both SetCustomOverallQuality and the
    ''' overall-quality handler return early while SetupForm assigns indices.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetupForm()
        Finally
            ' The flag is cleared only after defaults and file values are in place, so loading never
            ' marks the settings as custom. It is cleared even when the file fails to load.
            boolDontTrigger = False
        End Try
    End Sub

    ''' <summary>
    ''' Defaults are applied before the file is read, so any key that is missing from the file keeps
    ''' its default value.
    ''' </summary>
    Private Sub SetupForm()
        DefaultControls()
        LoadFile()
    End Sub

    Private Sub LoadFile()
        ' Dir returns only the matched file name, or an empty string when there is no match. The
        ' case-insensitive comparison below then fails, and the defaults stand.
        Dim strFoundFile As String = Dir(strDefaultProfileDirectoryName & strVideoFileName)
        If strFoundFile.ToLower = strVideoFileName.ToLower Then
            'Load the file data
            FileOpen(1, strDefaultProfileDirectoryName & strVideoFileName, OpenMode.Input)
            ' The Finally releases file number 1, which SaveFile also uses, even when a value
            ' fails to parse. An unparseable number or an out-of-range index throws here and stops
            ' the load at that line.
            Try
                Do While Not EOF(1)
                    Dim strLine As String = LineInput(1)
                    ' Key and value are the first two space-separated tokens. A line with no space,
                    ' such as a blank line, holds no setting and is skipped.
                    If Not strLine.Contains(" ") Then Continue Do
                    Dim strKey As String = strLine.Split(" ")(0)
                    Dim strValue As String = strLine.Split(" ")(1)

                    Select Case strKey
                        ' These keys store 1-based levels while the combos are 0-based. A file
                        ' value of 3 selects index 2, and SaveFile adds the 1 back.
                        Case "VideoSettings.setTerrainQuality" : comboTerrain.SelectedIndex = Integer.Parse(strValue) - 1
                        Case "VideoSettings.setGeometryQuality" : comboGeometry.SelectedIndex = Integer.Parse(strValue) - 1
                        Case "VideoSettings.setLightingQuality" : comboLighting.SelectedIndex = Integer.Parse(strValue) - 1
                        ' Dynamic lighting and dynamic shadows are stored 0-based, so the file
                        ' value is used as the index unchanged.
                        Case "VideoSettings.setDynamicLightingQuality" : comboDynamicLight.SelectedIndex = Integer.Parse(strValue)
                        Case "VideoSettings.setDynamicShadowsQuality" : comboDynamicShadows.SelectedIndex = Integer.Parse(strValue)
                        Case "VideoSettings.setEffectsQuality" : comboEffects.SelectedIndex = Integer.Parse(strValue) - 1
                        Case "VideoSettings.setTextureQuality" : comboTexture.SelectedIndex = Integer.Parse(strValue) - 1
                        Case "VideoSettings.setTextureFilteringQuality" : comboTextureFiltering.SelectedIndex = Integer.Parse(strValue) - 1
                        ' No control edits the resolution. It is only shown in the label and
                        ' written back exactly as read.
                        Case "VideoSettings.setResolution"
                            strResolution = strValue
                            lblDisplayMode.Text = strResolution
                        Case "VideoSettings.setAntialiasing"
                            ' An antialiasing value outside these four leaves the default
                            ' selection in place.
                            Select Case strValue
                                Case "Off" : comboAA.SelectedIndex = 0
                                Case "2Samples" : comboAA.SelectedIndex = 1
                                Case "4Samples" : comboAA.SelectedIndex = 2
                                Case "6Samples" : comboAA.SelectedIndex = 3
                            End Select
                        ' The file holds a fraction and the trackbar holds a percentage, so 0.9
                        ' becomes 90. InvariantCulture makes the period the decimal separator in
                        ' every locale.
                        Case "VideoSettings.setViewDistanceScale" : trackbarViewDistanceScale.Value = CInt(Double.Parse(strValue, Globalization.CultureInfo.InvariantCulture) * 100)
                        Case "VideoSettings.setVideoOptionScheme"
                            strVideoOptionScheme = strValue

                            ' Scheme 3 has no fixed item, so "Custom" is inserted at the top.
                            ' Other digits are used directly as the index. Because the flag is
                            ' still set, no preset overwrites the detail values read from the
                            ' file.
                            If strVideoOptionScheme = "3" Then
                                comboOverallQuality.Items.Insert(0, "Custom")
                                comboOverallQuality.SelectedIndex = 0
                            Else
                                comboOverallQuality.SelectedIndex = Integer.Parse(strVideoOptionScheme)
                            End If
                    End Select
                Loop
            Finally
                FileClose(1)
            End Try
        End If
    End Sub

    Private Sub DefaultControls()
        'Set the resolution label
        lblDisplayMode.Text = strResolution

        comboOverallQuality.SelectedIndex = 0

        comboTerrain.SelectedIndex = 0
        comboEffects.SelectedIndex = 0
        comboGeometry.SelectedIndex = 0
        comboTexture.SelectedIndex = 0
        comboLighting.SelectedIndex = 0
        comboDynamicShadows.SelectedIndex = 0
        comboDynamicLight.SelectedIndex = 0
        comboAA.SelectedIndex = 0
        comboTextureFiltering.SelectedIndex = 0

        ' 100 percent corresponds to a scale of 1 in the file.
        trackbarViewDistanceScale.Value = 100

        btnGenerate.Focus()
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' Any exception from SaveFile, such as a missing profile folder, ends in the failure
        ' message, and the exception's details are not shown.
        Try
            SaveFile()
            MsgBox("Successfully created video.con file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Success")
        Catch ex As Exception
            MsgBox("Failed to create video.con file.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Failed")
        End Try
    End Sub

    Private Sub SaveFile()
        ' Output mode creates the file or truncates an existing one, so every line is rewritten on
        ' each save.
        FileOpen(1, strDefaultProfileDirectoryName & strVideoFileName, OpenMode.Output)

        PrintLine(1, "VideoSettings.setTerrainQuality " & (comboTerrain.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setGeometryQuality " & (comboGeometry.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setLightingQuality " & (comboLighting.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setDynamicLightingQuality " & comboDynamicLight.SelectedIndex.ToString)
        PrintLine(1, "VideoSettings.setDynamicShadowsQuality " & comboDynamicShadows.SelectedIndex.ToString)
        PrintLine(1, "VideoSettings.setEffectsQuality " & (comboEffects.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setTextureQuality " & (comboTexture.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setTextureFilteringQuality " & (comboTextureFiltering.SelectedIndex + 1).ToString)
        PrintLine(1, "VideoSettings.setResolution " & strResolution)

        Select Case comboAA.SelectedIndex
            Case 0 : PrintLine(1, "VideoSettings.setAntialiasing Off")
            Case 1 : PrintLine(1, "VideoSettings.setAntialiasing 2Samples")
            Case 2 : PrintLine(1, "VideoSettings.setAntialiasing 4Samples")
            Case 3 : PrintLine(1, "VideoSettings.setAntialiasing 6Samples")
        End Select

        ' Value / 100 is Double division, so 75 is written as 0.75 and 100 as 1.
        PrintLine(1, "VideoSettings.setViewDistanceScale " & (trackbarViewDistanceScale.Value / 100).ToString(Globalization.CultureInfo.InvariantCulture))

        ' The scheme is chosen by item text rather than by index, because inserting "Custom"
        ' shifts the indices of the other items. Unmatched text keeps the previous scheme digit.
        Select Case comboOverallQuality.SelectedItem.ToString
            Case "Low" : strVideoOptionScheme = "0"
            Case "Medium" : strVideoOptionScheme = "1"
            Case "High" : strVideoOptionScheme = "2"
            Case "Custom" : strVideoOptionScheme = "3"
        End Select

        PrintLine(1, "VideoSettings.setVideoOptionScheme " & strVideoOptionScheme)

        FileClose(1)
    End Sub

    ''' <summary>
    ''' Called by every detail control's change handler.
    ''' </summary>
    Private Sub SetCustomOverallQuality()
        If boolDontTrigger Then Return

        ' The count check makes sure "Custom" is inserted only once, however many detail controls
        ' are changed. Selecting it fires the overall-quality handler, which matches no preset for
        ' "Custom" and leaves the detail values alone.
        If comboOverallQuality.Items.Count = 3 Then
            comboOverallQuality.Items.Insert(0, "Custom")
            comboOverallQuality.SelectedIndex = 0
        End If
    End Sub

    'COMBO CHANGE EVENTS
    Private Sub comboTerrain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboTerrain.SelectedIndexChanged
        ' Each detail combo below forwards its change the same way, so editing any one of them
        ' marks the overall quality as custom.
        SetCustomOverallQuality()
    End Sub

    Private Sub comboEffects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboEffects.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboGeometry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboGeometry.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboTexture_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboTexture.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboLighting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboLighting.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboDynamicShadows_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDynamicShadows.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboDynamicLight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboDynamicLight.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboAA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboAA.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    Private Sub comboTextureFiltering_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboTextureFiltering.SelectedIndexChanged
        SetCustomOverallQuality()
    End Sub

    ''' <summary>
    ''' Preset values are combo positions. SaveFile converts them per key, so texture index 1, which
    ''' all three presets share, is written as 2.
    ''' </summary>
    Private Sub LoadLowSettings()
        comboTerrain.SelectedIndex = 0
        comboEffects.SelectedIndex = 0
        comboGeometry.SelectedIndex = 0
        comboTexture.SelectedIndex = 1
        comboLighting.SelectedIndex = 0
        comboDynamicShadows.SelectedIndex = 0
        comboDynamicLight.SelectedIndex = 0
        comboAA.SelectedIndex = 0
        comboTextureFiltering.SelectedIndex = 0
        trackbarViewDistanceScale.Value = 75
    End Sub

    Private Sub LoadMediumSettings()
        comboTerrain.SelectedIndex = 1
        comboEffects.SelectedIndex = 1
        comboGeometry.SelectedIndex = 1
        comboTexture.SelectedIndex = 1
        comboLighting.SelectedIndex = 1
        comboDynamicShadows.SelectedIndex = 2
        comboDynamicLight.SelectedIndex = 2
        comboAA.SelectedIndex = 0
        comboTextureFiltering.SelectedIndex = 1
        trackbarViewDistanceScale.Value = 90
    End Sub

    Private Sub LoadHighSettings()
        comboTerrain.SelectedIndex = 2
        comboEffects.SelectedIndex = 2
        comboGeometry.SelectedIndex = 2
        comboTexture.SelectedIndex = 1
        comboLighting.SelectedIndex = 1
        comboDynamicShadows.SelectedIndex = 3
        comboDynamicLight.SelectedIndex = 3
        comboAA.SelectedIndex = 0
        comboTextureFiltering.SelectedIndex = 2
        trackbarViewDistanceScale.Value = 100
    End Sub

    Private Sub comboOverallQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboOverallQuality.SelectedIndexChanged
        ' The flag blocks re-entry. The preset loaders below change every combo, and each of those
        ' changes would otherwise call SetCustomOverallQuality and put "Custom" back.
        If boolDontTrigger Then Return
        boolDontTrigger = True

        ' After a preset is applied, "Custom" is removed when present (four items), so the list
        ' returns to its three presets.
        Select Case comboOverallQuality.SelectedItem.ToString
            Case "Low"
                LoadLowSettings()
                If comboOverallQuality.Items.Count = 4 Then
                    comboOverallQuality.Items.RemoveAt(0)
                End If
            Case "Medium"
                LoadMediumSettings()
                If comboOverallQuality.Items.Count = 4 Then
                    comboOverallQuality.Items.RemoveAt(0)
                End If
            Case "High"
                LoadHighSettings()
                If comboOverallQuality.Items.Count = 4 Then
                    comboOverallQuality.Items.RemoveAt(0)
                End If
        End Select

        ' Cleared so that later manual edits to detail controls can switch the overall quality to
        ' Custom again.
        boolDontTrigger = False
    End Sub

    ''' <summary>
    ''' The trackbar counts as a detail control: moving it updates the percent label and marks the
    ''' settings as custom.
    ''' </summary>
    Private Sub trackbarViewDistanceScale_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trackbarViewDistanceScale.ValueChanged
        labelViewDistanceScale.Text = trackbarViewDistanceScale.Value.ToString & "%"
        SetCustomOverallQuality()
    End Sub
End Class

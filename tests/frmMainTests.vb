''' <summary>
''' Exercises the main form on real windows. Each test starts from a fresh, empty profile folder and
''' may first write a video.con into it. It then opens one or more forms, drives their controls by
''' name and checks what they show or what Generate writes. StartForm records every form so that
''' Dispose can release it, and Dispose also restores the thread culture that one test changes.
''' CustomSettings joins the nine quality combos and the view-distance trackbar into one
''' comma-separated string, so a single assertion covers the whole state.
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ' HOME comes from test.runsettings, so this is the profile folder the program reads and writes.
    Private ReadOnly strProfile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Battlefield 2 Demo", "Profiles", "Default")
    Private ReadOnly strVideoFile As String = Path.Combine(strProfile, "video.con")
    ''' <summary>
    ''' Every form StartForm opened, kept so that Dispose frees it even when an assertion fails
    ''' partway through a test.
    ''' </summary>
    Private ReadOnly openForms As New List(Of Form)
    ''' <summary>
    ''' Captured when the test instance is built, so Dispose can undo the de-DE culture set by the
    ''' round-trip test.
    ''' </summary>
    Private ReadOnly startCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>
    ''' A position in a CustomSettings string maps to this array, with the trackbar value always
    ''' tenth.
    ''' </summary>
    Private Shared ReadOnly strCustomNames() As String = {"comboTerrain", "comboEffects", "comboGeometry", "comboTexture", "comboLighting",
        "comboDynamicShadows", "comboDynamicLight", "comboAA", "comboTextureFiltering"}

    Public Sub New()
        ' Guards the recursive delete below: it proceeds only when the profile resolves inside the
        ' temp folder, so a missing HOME redirect cannot wipe a real profile.
        Assert.StartsWith(Path.GetTempPath(), strProfile)
        ' Emptying the folder means a test sees a video.con only if it writes one itself.
        If Directory.Exists(strProfile) Then Directory.Delete(strProfile, True)
        Directory.CreateDirectory(strProfile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In openForms
            f.Dispose()
        Next
        Threading.Thread.CurrentThread.CurrentCulture = startCulture
    End Sub

    Private Function StartForm() As Form
        Dim f As New frmMain()
        ' Registered before Show, so the form is still disposed if Show throws.
        openForms.Add(f)
        f.Show()
        ' Lets the form's startup handling and pending messages run before the test reads its
        ' controls.
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Combo(f As Form, strName As String) As ComboBox
        ' Searches only the form's direct children by name.
        Return CType(f.Controls(strName), ComboBox)
    End Function

    Private Shared Function Overall(f As Form) As ComboBox
        Return Combo(f, "comboOverallQuality")
    End Function

    Private Shared Function Trackbar(f As Form) As TrackBar
        Return CType(f.Controls("trackbarViewDistanceScale"), TrackBar)
    End Function

    ''' <summary>The custom settings' indices in designer order, then the view distance.</summary>
    Private Shared Function CustomSettings(f As Form) As String
        Dim values = strCustomNames.Select(Function(n) Combo(f, n).SelectedIndex.ToString()).ToList()
        values.Add(Trackbar(f).Value.ToString())
        Return String.Join(",", values)
    End Function

    Private Shared Function OverallItems(f As Form) As String
        ' Lists the items in order, which shows whether Custom has been inserted in front of the
        ' presets.
        Return String.Join(",", Overall(f).Items.Cast(Of Object)())
    End Function

    ''' <summary>Clicks Generate, closes the message box it shows and returns the box's text.</summary>
    Private Shared Function ClickGenerate(f As Form) As String
        Dim strMessage As String = Nothing
        ' The message box window is a non-public nested form type, so its type and its msgbox_text
        ' field are looked up by name through reflection.
        Dim boxType = GetType(MessageBox).GetNestedType("MessageBoxForm", Reflection.BindingFlags.NonPublic)
        ' The timer is started before the click because PerformClick does not return while the
        ' modal box is open. Its ticks run inside the box's message loop, copy the text and close
        ' the box, which lets the click return.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    ' ToList takes a snapshot first, because closing a box while enumerating
                    ' OpenForms would change that collection.
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(o) boxType.IsInstanceOfType(o)).ToList()
                        strMessage = CStr(boxType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            CType(f.Controls("btnGenerate"), Button).PerformClick()
        End Using
        ' Stays Nothing if Generate showed no box.
        Return strMessage
    End Function

    <Fact>
    Public Sub StartWithoutFileShowsDefaults()
        Dim f = StartForm()
        Assert.Equal("800x600@60Hz", f.Controls("lblDisplayMode").Text)
        Assert.Equal("Low", Overall(f).SelectedItem)
        Assert.Equal("Low,Medium,High", OverallItems(f))
        Assert.Equal("0,0,0,0,0,0,0,0,0,100", CustomSettings(f))
        Assert.Equal("100%", f.Controls("labelViewDistanceScale").Text)
    End Sub

    <Fact>
    Public Sub StartPutsEachLineOfVideoConInItsControl()
        File.WriteAllText(strVideoFile, String.Join(vbCrLf, {
            "VideoSettings.setTerrainQuality 3", "VideoSettings.setGeometryQuality 2", "VideoSettings.setLightingQuality 1", "",
            "VideoSettings.setDynamicLightingQuality 0", "VideoSettings.setDynamicShadowsQuality 3", "VideoSettings.setEffectsQuality 2",
            "VideoSettings.setTextureQuality 3", "VideoSettings.setTextureFilteringQuality 1", "VideoSettings.setResolution 1024x768@75Hz",
            "VideoSettings.setAntialiasing 4Samples", "VideoSettings.setViewDistanceScale 0.8", "VideoSettings.setVideoOptionScheme 3"}) & vbCrLf)
        Dim f = StartForm()
        ' The mapping from file value to index differs per combo: setTerrainQuality 3 lands at
        ' index 2 (shown as High), while setDynamicShadowsQuality 3 lands at index 3.
        Assert.Equal("2,1,1,2,0,3,0,2,0,80", CustomSettings(f))
        Assert.Equal("High", Combo(f, "comboTerrain").Text)
        Assert.Equal("Off", Combo(f, "comboDynamicLight").Text)
        Assert.Equal("4x", Combo(f, "comboAA").Text)
        Assert.Equal("80%", f.Controls("labelViewDistanceScale").Text)
        Assert.Equal("1024x768@75Hz", f.Controls("lblDisplayMode").Text)
        ' Scheme 0, 1 and 2 are Low, Medium and High, and scheme 3 is Custom, which is put at the
        ' head of the list.
        Assert.Equal("Custom,Low,Medium,High", OverallItems(f))
        Assert.Equal("Custom", Overall(f).SelectedItem)
    End Sub

    <Fact>
    Public Sub StartWithALineThatFailsLeavesGenerateWorking()
        ' The first form cannot load this value. The second, started with the file removed, must
        ' still let Generate write a file.
        File.WriteAllLines(strVideoFile, {"VideoSettings.setTerrainQuality 4"})
        ' Mono reports the failed load and closes that form.
        StartForm()
        File.Delete(strVideoFile)
        Assert.Equal("Successfully created video.con file.", ClickGenerate(StartForm()))
    End Sub

    <Fact>
    Public Sub StartWithAPresetSchemeKeepsTheFileValues()
        File.WriteAllLines(strVideoFile, {"VideoSettings.setTerrainQuality 3", "VideoSettings.setVideoOptionScheme 1"})
        Dim f = StartForm()
        ' Scheme 1 selects Medium without applying Medium's preset values: terrain keeps the value
        ' from the file, and the rest keep their defaults (compare the Medium row in the next
        ' test).
        Assert.Equal("Medium", Overall(f).SelectedItem)
        Assert.Equal("Low,Medium,High", OverallItems(f))
        Assert.Equal("2,0,0,0,0,0,0,0,0,100", CustomSettings(f))
    End Sub

    <Fact>
    Public Sub PickingAPresetSetsItsSettingsAndRemovesCustom()
        Dim f = StartForm()
        Overall(f).SelectedItem = "Medium"
        Assert.Equal("1,1,1,1,1,2,2,0,1,90", CustomSettings(f))
        Overall(f).SelectedItem = "High"
        Assert.Equal("2,2,2,1,1,3,3,0,2,100", CustomSettings(f))
        ' Editing any custom combo after a preset switches the overall choice back to Custom.
        Combo(f, "comboEffects").SelectedIndex = 0
        Assert.Equal("Custom", Overall(f).SelectedItem)

        Overall(f).SelectedItem = "Low"
        ' Low removes Custom again. Unlike the file-less defaults, it sets texture to index 1 and
        ' view distance to 75.
        Assert.Equal("0,0,0,1,0,0,0,0,0,75", CustomSettings(f))
        Assert.Equal("Low,Medium,High", OverallItems(f))
        Assert.Equal("Low", Overall(f).SelectedItem)
        Assert.Equal("75%", f.Controls("labelViewDistanceScale").Text)
    End Sub

    <Fact>
    Public Sub ChangingACustomSettingSelectsCustomOnce()
        Dim f = StartForm()
        Trackbar(f).Value = 75
        Assert.Equal("75%", f.Controls("labelViewDistanceScale").Text)
        Assert.Equal("Custom,Low,Medium,High", OverallItems(f))
        Assert.Equal("Custom", Overall(f).SelectedItem)

        ' A second change must not add another Custom entry: the list still holds it once, at the
        ' front.
        Combo(f, "comboTexture").SelectedIndex = 2
        Assert.Equal("Custom,Low,Medium,High", OverallItems(f))
        Assert.Equal("Custom", Overall(f).SelectedItem)
        Assert.Equal("0,0,0,2,0,0,0,0,0,75", CustomSettings(f))
    End Sub

    <Fact>
    Public Sub GenerateWritesVideoConThatStartReadsBack()
        ' The file keeps a point as its decimal separator whatever the user's culture.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Dim f = StartForm()
        Combo(f, "comboTerrain").SelectedIndex = 2
        Combo(f, "comboDynamicShadows").SelectedIndex = 1
        Combo(f, "comboAA").SelectedIndex = 3
        Trackbar(f).Value = 60
        Assert.Equal("Successfully created video.con file.", ClickGenerate(f))
        ' Terrain index 2 is written as 3, while shadows index 1 is written as 1. AA index 3
        ' becomes 6Samples, and trackbar 60 becomes 0.6 with a point even under de-DE. The
        ' untouched combos at index 0 write 1.
        Assert.Equal({
            "VideoSettings.setTerrainQuality 3", "VideoSettings.setGeometryQuality 1", "VideoSettings.setLightingQuality 1",
            "VideoSettings.setDynamicLightingQuality 0", "VideoSettings.setDynamicShadowsQuality 1", "VideoSettings.setEffectsQuality 1",
            "VideoSettings.setTextureQuality 1", "VideoSettings.setTextureFilteringQuality 1", "VideoSettings.setResolution 800x600@60Hz",
            "VideoSettings.setAntialiasing 6Samples", "VideoSettings.setViewDistanceScale 0.6", "VideoSettings.setVideoOptionScheme 3"},
            File.ReadAllLines(strVideoFile))

        Dim again = StartForm()
        ' A new form reading the written file must restore the same ten values.
        Assert.Equal(CustomSettings(f), CustomSettings(again))
        Assert.Equal("Custom,Low,Medium,High", OverallItems(again))
        Assert.Equal("Custom", Overall(again).SelectedItem)
    End Sub

    <Fact>
    Public Sub GenerateWritesThePickedPresetScheme()
        Dim f = StartForm()
        Overall(f).SelectedItem = "High"
        Assert.Equal("Successfully created video.con file.", ClickGenerate(f))
        ' High is written as scheme 2, and a new form reading that file selects High again.
        Assert.Equal("VideoSettings.setVideoOptionScheme 2", File.ReadAllLines(strVideoFile).Last())
        Assert.Equal("High", Overall(StartForm()).SelectedItem)
    End Sub

    <Fact>
    Public Sub GenerateWithoutProfileFolderFails()
        Dim f = StartForm()
        ' The folder is removed after the form is open, so the write fails only at Generate time,
        ' and Generate must not recreate the folder.
        Directory.Delete(strProfile, True)
        Assert.Equal("Failed to create video.con file.", ClickGenerate(f))
        Assert.False(Directory.Exists(strProfile))
    End Sub
End Class

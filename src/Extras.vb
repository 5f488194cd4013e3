' Lets the user choose the voice, speech rate and volume of Form1's shared speech object, and
' stores these choices in MySettings.xml in the application's startup folder. On load, the voice
' list is filled first and then the saved settings are read. Slider moves take effect on Form1.tts
' right away. Saving writes the file and then has Form1 reload it.
Imports SpeechLib
Imports System.IO
Imports System.Xml.Serialization


Public Class Extras
    ''' <summary>
    ''' Keeps its default values when the XML cannot be read, so the Load handler can still select a
    ''' voice from it.
    ''' </summary>
    Dim _MySettings As New PlayerClass()
    Public gsProgramLocation As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    Private WithEvents VoiceObj As SpVoice
    Public runmedia As Boolean
    Dim saveFlag As Boolean = False

    Private Sub SliderSpeech_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SliderSpeech.Scroll
        saveFlag = True

        ' SAPI accepts rates from -10 to 10, so the slider's range should stay within that.
        Form1.tts.Rate = SliderSpeech.Value
        LabelRatePos.Text = Str(SliderSpeech.Value)
    End Sub

    Private Sub SliderVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SliderVolume.Scroll
        saveFlag = True
        Form1.tts.Volume = SliderVolume.Value
        LabelVolumePos.Text = Str(SliderVolume.Value)

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Sub ComboBoxVoices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVoices.SelectedIndexChanged

        ' Selected new item on voices' combo box.
        ' Set the SAPI voice.
        ' The combo index doubles as the voice index, so the combo must list voices in the same
        ' order as GetVoices returns them.
        Form1.tts.Voice() = Form1.tts.GetVoices().Item(ComboBoxVoices.SelectedIndex)

    End Sub

    Private Sub Extras_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oVoice As ISpeechObjectToken
        VoiceObj = New SpVoice
        Form1.tts.EventInterests = SpeechVoiceEvents.SVEAllEvents

        ' Voices are listed from a separate SpVoice instance, but selections index Form1.tts's
        ' list, so both lists need the same order.
        For Each oVoice In VoiceObj.GetVoices()
            ComboBoxVoices.Items.Add(oVoice.GetDescription())
        Next

        loadinfo()
        ComboBoxVoices.SelectedIndex = _MySettings.fvoice


    End Sub

    Private Sub SpeakBn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeakBn.Click

        ' Removes the vendor prefix so the sample sentence names only the voice itself.
        Dim str As String = ComboBoxVoices.Text.Replace("Microsoft", "")
        Form1.tts.Speak("Walcome Fellow Home Automators to the X 10 wav player interface! This is what" & str & "  sounds like!", SpeechVoiceSpeakFlags.SVSFDefault)
    End Sub
    Public Sub loadinfo()
        Try

            Dim z As XmlSerializer = New XmlSerializer(GetType(PlayerClass))
            Using reader As TextReader = New StreamReader(Windows.Forms.Application.StartupPath & "\MySettings.xml")

                _MySettings = CType(z.Deserialize(reader), PlayerClass)
            End Using
        Catch ex As Exception
            Return
        End Try

        LabelRatePos.Text = _MySettings.Sliderate
        LabelVolumePos.Text = _MySettings.slidevolume
        ComboBoxVoices.SelectedIndex = _MySettings.fvoice

        ' Setting Value in code does not raise Scroll, so these lines update the sliders without
        ' changing Form1.tts.
        SliderVolume.Value = _MySettings.slidevolume
        SliderSpeech.Value = _MySettings.Sliderate


    End Sub

    Private Sub BnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BnSave.Click
        ' Copies the current control state into the settings object before it is serialized.
        _MySettings.fvoice = ComboBoxVoices.SelectedIndex
        _MySettings.slidevolume = SliderVolume.Value
        _MySettings.Sliderate = SliderSpeech.Value
        Dim x As XmlSerializer = New XmlSerializer(GetType(PlayerClass))
        Dim writer As TextWriter = New StreamWriter(Windows.Forms.Application.StartupPath & "\MySettings.xml")
        x.Serialize(writer, _MySettings)
        ' Closing flushes the file before Form1.Loadinfo reads it, so Form1 sees the new values.
        writer.Close()
        Form1.Loadinfo()

        Me.Close()
    End Sub
End Class

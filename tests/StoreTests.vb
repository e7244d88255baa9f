Imports System.IO
Imports ElbeNo

''' <summary>The settings store and the options file, the two stores every job reads.</summary>
Public Class StoreTests
    ''' <summary>
    ''' The folder is a new GUID folder with a "sub" folder inside, so none of it exists yet. The
    ''' first getSerialData must still return a connections section that isn't Nothing, and
    ''' readFromFile falls back to the default it is given, "dflt" here.
    ''' </summary>
    <Fact>
    Public Sub SettingsRoundTripThroughTheFile()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString(), "sub")
        Dim empty = SerializationHelper.getSerialData(folder)
        Assert.NotNull(empty.connections)
        Assert.Equal("dflt", SerializationHelper.readFromFile(empty, "tool", "language", "dflt"))

        SerializationHelper.writeToFile(empty, "tool", "language", "English")
        ' A second write to the same section and key replaces the first, so "русский" comes back
        ' rather than "English", and the non-ASCII text survives the file.
        SerializationHelper.writeToFile(empty, "tool", "language", "русский")
        SerializationHelper.writeToFile(empty, "connections", "110-045000011-0001", "2.10.5")
        ' setSerialData puts the data into gui_defaults.gds in the folder, which did not exist
        ' when the test began. A later getSerialData on the same folder reads it back.
        SerializationHelper.setSerialData(empty, folder)

        Dim back = SerializationHelper.getSerialData(folder)
        Assert.Equal("русский", SerializationHelper.readFromFile(back, "tool", "language", ""))
        Assert.Equal("2.10.5", SerializationHelper.readFromFile(back, "connections", "110-045000011-0001", ""))
        Assert.True(File.Exists(Path.Combine(folder, "gui_defaults.gds")))

        ' A file that isn't in the store's format doesn't throw: getSerialData returns data with
        ' an empty tool section.
        File.WriteAllText(Path.Combine(folder, "gui_defaults.gds"), "not a settings file")
        Assert.Empty(SerializationHelper.getSerialData(folder).tool)
    End Sub

    <Fact>
    Public Sub OptionsFileAnswersAttrValAndCheckSupport()
        Dim file = Path.GetTempPath() & APSINUnitFunctions.xmlFileName
        Dim uf As New APSINUnitFunctions
        Dim calls = 0
        ' The callback counts its calls, which shows that one read through xmlBinaryDataCallback
        ' calls it exactly once.
        uf.Register(Sub() calls += 1)
        ' The unknown element doesn't stop the known ones from being read. A "0" attribute reads
        ' as not supported, and a missing attribute gives an empty string.
        IO.File.WriteAllText(file, "<conf><general variant=""generator""/><channel_settings num_channels_supported=""2"" vref_supported=""0""/><unknown x=""1""/></conf>")
        uf.xmlBinaryDataCallback(ViStatus.VI_SUCCESS)
        Assert.Equal(1, calls)
        Assert.Equal("generator", uf.attrVal(SettingsCategory.general, "variant"))
        Assert.Equal("2", uf.attrVal(SettingsCategory.channel_settings, "num_channels_supported"))
        Assert.Equal("", uf.attrVal(SettingsCategory.channel_settings, "missing"))
        Assert.False(uf.checkSupport(New DeviceAttribute(SettingsCategory.channel_settings, "vref_supported", "")))

        ' An empty reply keeps what was read before; a malformed one leaves nothing supported.
        IO.File.WriteAllText(file, "")
        uf.xmlBinaryDataCallback(ViStatus.VI_ERROR_TMO)
        Assert.Equal("2", uf.attrVal(SettingsCategory.channel_settings, "num_channels_supported"))
        IO.File.WriteAllText(file, "<conf><pulse_modulation_settings pulse_supported=""1""/>")
        uf.xmlBinaryDataCallback(ViStatus.VI_SUCCESS)
        Assert.False(uf.checkSupport(New DeviceAttribute(SettingsCategory.pulse_modulation_settings, "pulse_supported", "")))
        IO.File.WriteAllText(file, "<conf><pulse_modulation_settings pulse_supported=""1""/></conf>")
        uf.xmlBinaryDataCallback(ViStatus.VI_SUCCESS)
        Assert.True(uf.checkSupport(New DeviceAttribute(SettingsCategory.pulse_modulation_settings, "pulse_supported", "")))
    End Sub
End Class

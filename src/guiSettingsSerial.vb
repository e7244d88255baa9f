''' <summary>
''' Serializable holder for seven public string-to-string dictionaries, one per settings group; the
''' class creates none of them.
''' </summary>
<Serializable()> _
Public Class guiSettingsSerial
  Public trigger As Dictionary(Of String, String)
  Public fsweep As Dictionary(Of String, String)
  Public psweep As Dictionary(Of String, String)
  Public modulation As Dictionary(Of String, String)
  Public tool As Dictionary(Of String, String)
  Public reference As Dictionary(Of String, String)
  Public connections As Dictionary(Of String, String)
End Class

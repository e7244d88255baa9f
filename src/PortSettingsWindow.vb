' Dialog for the default TCP port and the default network interface. When first shown, it
' translates captions, fills the interface box from a buffer filled by allCom, and restores the
' saved interface index from the serialized settings under app_path. Each change of selection
' writes the index straight back to those settings. The default button saves the port through
' PortSettings.
Partial Public Class PortSettingsWindow
    Dim port_settings As PortSettings
    Dim interface_scanning_thread As System.Threading.Thread
    Dim app_path As String

    Private Sub scan_for_network_interfaces()
        ' VB sizes arrays by upper bound, so this buffer holds 1025 bytes.
        Dim interface_list As Byte() = New Byte(1024) {}
        allCom.ap_comm_get_lan_interface_list(interface_list)
        Dim int_list_string_padded As String = System.Text.Encoding.ASCII.GetString(interface_list)
        ' Names end in backslashes and the unfilled tail is padding, so cutting at the last
        ' backslash drops both. Example: "eth0\eth1\" plus padding becomes "eth0\eth1" and splits
        ' into two items.
        Dim last_separator As Integer = int_list_string_padded.LastIndexOf("\")
        If last_separator < 0 Then
            Exit Sub
        End If
        Dim int_list_string As String = int_list_string_padded.Substring(0, last_separator)
        Dim str_array As String()
        str_array = int_list_string.Split(New [Char]() {"\"c})
        network_interface.Items.AddRange(str_array)

    End Sub

    Private Sub port_settings_shown(ByVal sender As Object, ByVal e As EventArgs)
        Dim default_nic_index As String
        Dim nicIndex As Integer

        Me.Text = LanguageHelper.getStringInCurrentLanguage(Me.Text)
        Me.Label1.Text = LanguageHelper.getStringInCurrentLanguage(Me.Label1.Text)
        Me.btn_set_port_default.Text = LanguageHelper.getStringInCurrentLanguage(Me.btn_set_port_default.Text)

        Me.lblPort.Text = LanguageHelper.getStringInCurrentLanguage("Port [Default=") + port_settings.get_default_port().ToString() + "]"
        scan_for_network_interfaces()
        default_nic_index = SerializationHelper.readFromFile(SerializationHelper.getSerialData(app_path), "tool", "default_network_interface_index", "")
        ' The saved index is used only if it parses and falls within the current items, because
        ' the interface list can differ from when it was saved.
        If default_nic_index <> "" AndAlso Int32.TryParse(default_nic_index, nicIndex) AndAlso (nicIndex >= 0 And nicIndex < network_interface.Items.Count) Then
            network_interface.SelectedIndex = nicIndex
        Else
            network_interface.SelectedIndex = -1
        End If

    End Sub

    Public Sub New(ByRef settings As PortSettings, ByVal my_application_path As String)
        InitializeComponent()
        port_settings = settings
        ' Translation and scanning run on Shown, after the constructor has stored port_settings
        ' and app_path.
        AddHandler Me.Shown, AddressOf port_settings_shown
        app_path = my_application_path
    End Sub

    Private Sub btn_set_port_default_Click(sender As System.Object, e As System.EventArgs) Handles btn_set_port_default.Click
        ' The label and message update only when write_default_port accepts the text.
        If (port_settings.write_default_port(tbPort.Text) = True) Then
            Me.lblPort.Text = LanguageHelper.getStringInCurrentLanguage("Port [Default=") + tbPort.Text + "]"
            MsgBox(LanguageHelper.getStringInCurrentLanguage("Default Port now active in this instance of the UI. Other instances must be restarted for this change to take effect"))
        End If
    End Sub

    Private Sub network_interface_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles network_interface.SelectedIndexChanged
        Dim sd = SerializationHelper.getSerialData(app_path)
        ' A cleared selection saves -1, which the Shown handler then ignores.
        SerializationHelper.writeToFile(sd, "tool", "default_network_interface_index", network_interface.SelectedIndex)
        SerializationHelper.setSerialData(sd, app_path)

    End Sub
End Class

Partial Class ElbeNo
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnRFOnOff8 As System.Windows.Forms.Button
    Friend WithEvents lblQuesModAm As System.Windows.Forms.Label
    Friend WithEvents btnAMStat As System.Windows.Forms.Button
    Friend WithEvents amSourceBox As System.Windows.Forms.GroupBox
    Friend WithEvents rbAmSourInt As System.Windows.Forms.RadioButton
    Friend WithEvents rbAmSourExt As System.Windows.Forms.RadioButton
    Friend WithEvents amShapeBox As System.Windows.Forms.GroupBox
    Friend WithEvents rbAmIntShapSine As System.Windows.Forms.RadioButton
    Friend WithEvents rbAmIntShapSqu As System.Windows.Forms.RadioButton
    Friend WithEvents apAmDept As apcontrol.apc_small
    Friend WithEvents lblAmSens As System.Windows.Forms.Label
    Friend WithEvents apAmIntFreq As apcontrol.apc_small
    Friend WithEvents apAmSens As apcontrol.apc_small
    Friend WithEvents lblAmIntFreq As System.Windows.Forms.Label
    Friend WithEvents lblAmDept As System.Windows.Forms.Label
    Friend WithEvents fmShapeBox As System.Windows.Forms.GroupBox
    Friend WithEvents rbFmTriangleShape As System.Windows.Forms.RadioButton
    Friend WithEvents rbFmSineShape As System.Windows.Forms.RadioButton
    Friend WithEvents rbFmFsShape As System.Windows.Forms.RadioButton
    Friend WithEvents rbFmRampUpShape As System.Windows.Forms.RadioButton
    Friend WithEvents ChirpSweTime As apcontrol.apc_small
    Friend WithEvents ChirpCenterFreq As apcontrol.apc_small
    Friend WithEvents ChirpFreqSpan As apcontrol.apc_small
    Friend WithEvents btnRFOnOff9 As System.Windows.Forms.Button
    Friend WithEvents btnChirpStart As System.Windows.Forms.Button
    Friend WithEvents PulseSelectorBox As System.Windows.Forms.GroupBox
    Friend WithEvents rbPSelectNonPer As System.Windows.Forms.RadioButton
    Friend WithEvents rbPSelectNorm As System.Windows.Forms.RadioButton
    Friend WithEvents btnPulmEditor As System.Windows.Forms.Button
    Friend WithEvents PulmEditorLbl As System.Windows.Forms.Label
    Friend WithEvents rbPulmExt As System.Windows.Forms.RadioButton
    Friend WithEvents PulmPerPanel As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Appulsewidth1 As apcontrol.apc_small
    Friend WithEvents rbPulmInt As System.Windows.Forms.RadioButton
    Friend WithEvents PulmWidPanel As System.Windows.Forms.Panel
    Friend WithEvents PulmTrainPanel As System.Windows.Forms.Panel
    Friend WithEvents amPanelSend As System.Windows.Forms.Panel
    Friend WithEvents amPanelFreq As System.Windows.Forms.Panel
    Friend WithEvents tbPM As System.Windows.Forms.TabPage
    Friend WithEvents pmFreq As apcontrol.apc_small
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblPmValue As System.Windows.Forms.Label
    Friend WithEvents apPmSensDev As apcontrol.apc_small
    Friend WithEvents btnRFOnOff10 As System.Windows.Forms.Button
    Friend WithEvents btnPmStat As System.Windows.Forms.Button
    Friend WithEvents pmSourceBox As System.Windows.Forms.GroupBox
    Friend WithEvents rbPmInt As System.Windows.Forms.RadioButton
    Friend WithEvents rbPmExt As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents pmPanelSens As System.Windows.Forms.Panel
    Friend WithEvents pmPanelFreq As System.Windows.Forms.Panel
    Friend WithEvents chirpPanelSpan As System.Windows.Forms.Panel

End Class

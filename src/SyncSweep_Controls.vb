' Declares the fields for the controls of a Windows Forms window, in a partial class so other
' parts of the same class can build and use them. Each control field is Friend WithEvents: code in
' the class can attach handlers with Handles clauses, and code elsewhere in the assembly can reach
' the controls. The controls come in runs of group boxes, text boxes, labels, radio buttons and
' buttons, numbered by channel.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SyncSweep
    Inherits System.Windows.Forms.Form

#Region " Components Defined For Class "
    ''' <summary>
    ''' This field holds Nothing until something assigns a container to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new control to it moves Handles-clause
    ''' handlers from the old instance to the new one, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' The power sweep boxes run from channel 5 down to 2, each one listed after its own group box,
    ''' text box and three labels.
    ''' </summary>
    Friend WithEvents PowerSweepCh5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PowerSweepCh4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents PowerSweepCh3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents PowerSweepCh2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Only channel 1's list sweep box comes with the editor button. Channels 8 down to 6 each get
    ''' two group boxes, a radio button and a button.
    ''' </summary>
    Friend WithEvents ListSweepCh1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnListEditor As System.Windows.Forms.Button
    Friend WithEvents ListSweepCh8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox68 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox69 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ListSweepCh7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox65 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox66 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents ListSweepCh6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox62 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox63 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents Button9 As System.Windows.Forms.Button
    ''' <summary>
    ''' Renaming this field or any other Friend field here means updating every reference to it in
    ''' the assembly.
    ''' </summary>
    Friend WithEvents ListSweepCh5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox59 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox60 As System.Windows.Forms.GroupBox
#End Region

#Region " Class Member Declarations "

#End Region

End Class

Imports System.Threading
Imports System.Threading.Timer
Imports System.IO.Ports


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DCBL_Gui
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared WithEvents let methods with a Handles clause receive their events; assigning
    ''' a different control to such a field detaches those handlers from the old control and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents btnL1 As System.Windows.Forms.Button
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while nothing is selected, and SelectedItem is then Nothing;
    ''' the same holds for cmbUnits.
    ''' </summary>
    Friend WithEvents cmbAbsRel As System.Windows.Forms.ComboBox
    Friend WithEvents btnAlwBand As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Text of this box is a String, so any numeric use of the pitch needs parsing, and that
    ''' parse fails on empty or non-numeric text.
    ''' </summary>
    Friend WithEvents txtPitch As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    Friend WithEvents lblCountDecel As System.Windows.Forms.Label
    Friend WithEvents lblCountStroke As System.Windows.Forms.Label
    Friend WithEvents lblCountL2 As System.Windows.Forms.Label
    Friend WithEvents lblCountL1 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly, but a slow handler stalls the form and delays later ticks.
    ''' </summary>
    Friend WithEvents RunList As System.Windows.Forms.Timer
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents lblPosCommUnits As System.Windows.Forms.Label
    Friend WithEvents btnMaxRuller As System.Windows.Forms.Button
    Friend WithEvents btnMinRuller As System.Windows.Forms.Button
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblDispMax As System.Windows.Forms.Label
    Friend WithEvents lblDispMin As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents BtnPitchGet As System.Windows.Forms.Button
    Friend WithEvents btnUnitsGet As System.Windows.Forms.Button
    Friend WithEvents btnPitchSet As System.Windows.Forms.Button
    Friend WithEvents btnUnitsSet As System.Windows.Forms.Button
    Friend WithEvents lblPitchMess As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents C10 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents C9 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents C8 As System.Windows.Forms.TextBox
    Friend WithEvents btnClrMax As System.Windows.Forms.Button
    Friend WithEvents btnClrMin As System.Windows.Forms.Button

    ''' <summary>
    ''' The array is Nothing until ReDim or an assignment gives it elements, so reading its Length
    ''' or an index before then throws a NullReferenceException.
    ''' </summary>
    Private ListPositions() As Single


    ''' <summary>
    ''' Single carries about 7 significant digits, so not every whole number above 16,777,216 (2^24)
    ''' is exact; for example, 16,777,217 is stored as 16,777,216.
    ''' </summary>
    Private countsPerMm As Single

    ''' <summary>
    ''' As a Single it has the same precision limit described for countsPerMm, and it holds 0 until
    ''' first assigned.
    ''' </summary>
    Private currentDisplay As Single

    ''' <summary>
    ''' A Byte holds 0 through 255 and starts at 0; arithmetic that pushes it past 255 throws an
    ''' OverflowException unless overflow checking is turned off.
    ''' </summary>
    Private RXByte As Byte

End Class

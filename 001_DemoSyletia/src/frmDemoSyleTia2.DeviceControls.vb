Imports KNet
Imports NITGEN.SDK.NBioBSP

Partial Public Class frmDemoSyleTia2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four numbered activate buttons are separate fields rather than an array, so each one
    ''' must be named individually in a Handles list.
    ''' </summary>
    Public WithEvents cmdActivate0 As System.Windows.Forms.Button
    Public WithEvents cmdActivate1 As System.Windows.Forms.Button
    Public WithEvents cmdActivate2 As System.Windows.Forms.Button
    Public WithEvents cmdActivate3 As System.Windows.Forms.Button
    Public WithEvents cmdActivateRele As System.Windows.Forms.Button
    Public WithEvents cmdTxDigitalInput As System.Windows.Forms.Button
    Public WithEvents cmdSetUpKBio2On As System.Windows.Forms.Button
    Public WithEvents OF_cmdSetUpKBio2 As System.Windows.Forms.Button
    Public WithEvents chkCompletVersion As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoWriteDisplay As System.Windows.Forms.CheckBox
    Public WithEvents cFrame_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdClean As System.Windows.Forms.Button
    Public WithEvents txtEvent As System.Windows.Forms.TextBox
    Public WithEvents txtStatus As System.Windows.Forms.TextBox
    Public WithEvents txtStatusHamster As System.Windows.Forms.TextBox
    Public WithEvents cLabel_0 As System.Windows.Forms.Label
    Public WithEvents cLabel_1 As System.Windows.Forms.Label
    Public WithEvents cLabel_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field has the same name as its type, so the declaration qualifies the type as
    ''' KNet.BioKSP.
    ''' </summary>
    Public WithEvents BioKSP As KNet.BioKSP

End Class

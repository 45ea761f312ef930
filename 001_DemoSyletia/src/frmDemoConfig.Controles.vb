' Declares this form's controls as public WithEvents fields: labels, two group boxes, command
' buttons and text boxes. Being WithEvents lets event handlers bind to them by field name with
' Handles clauses, and being Public lets code outside the form read and set them directly. Because
' this class is Partial, these declarations merge with the form's other parts into a single class
' at compile time.
Partial Public Class frmDemoConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because the field is Public, any code holding the form can change this label's text, not
    ''' just the form itself.
    ''' </summary>
    Public WithEvents lInfoEquip As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cmdGetConfigNet As System.Windows.Forms.Button
    ''' <summary>
    ''' The numbered cmdEnviaCfgNet buttons, numbered 1 to 17, are separate fields rather than an
    ''' array, so each needs its own declaration and its own event binding; nothing here loops over
    ''' them.
    ''' </summary>
    Public WithEvents cmdEnviaCfgNet_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Only suffix 1 exists among the eParCfgNet text boxes, so code built on the numbering cannot
    ''' assume an eParCfgNet_n for every button.
    ''' </summary>
    Public WithEvents eParCfgNet_1 As System.Windows.Forms.TextBox
    Public WithEvents cmdEnviaCfgNet_2 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_3 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_4 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_5 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_6 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_7 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_8 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_9 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_10 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_11 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_12 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_13 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_14 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_15 As System.Windows.Forms.Button
    Public WithEvents cmdFactoryConfig1 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_16 As System.Windows.Forms.Button
    Public WithEvents cmdEnviaCfgNet_17 As System.Windows.Forms.Button
    ''' <summary>
    ''' The lParCfgNet labels reuse suffixes 1 to 17, the same range as the cmdEnviaCfgNet buttons,
    ''' so adding or removing one number means updating both sets to keep them aligned.
    ''' </summary>
    Public WithEvents lParCfgNet_1 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_2 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_3 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_4 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_5 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_6 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_7 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_8 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_9 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_10 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_11 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_12 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_13 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_14 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_15 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_16 As System.Windows.Forms.Label
    Public WithEvents lParCfgNet_17 As System.Windows.Forms.Label
    Public WithEvents cmdApplyConfig As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdFactoryConfig0 As System.Windows.Forms.Button
    Public WithEvents cmdGetConfig As System.Windows.Forms.Button
    ''' <summary>
    ''' The eParCfg text boxes run from suffix 10 to 27 with no gaps, so an index-based lookup must
    ''' start at 10, not 0 or 1.
    ''' </summary>
    Public WithEvents eParCfg_10 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_11 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_12 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_13 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_14 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_15 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_16 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_17 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_18 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_19 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_20 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_21 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_22 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_23 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_24 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_25 As System.Windows.Forms.TextBox
    Public WithEvents eParCfg_26 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Renaming or removing any field here breaks every Handles clause and reference that uses that
    ''' name, and the compiler will flag each one.
    ''' </summary>
    Public WithEvents eParCfg_27 As System.Windows.Forms.TextBox
End Class

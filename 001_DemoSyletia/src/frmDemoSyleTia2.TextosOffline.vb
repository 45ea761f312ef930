' Sets the captions, column headers, tab titles and tooltips of the offline-mode screen from the
' message table read through GetMis, so the screen follows whatever language that table holds.
' Most controls take their text from a base constant plus a fixed offset, one base per kind of
' control. Every call writes straight into controls and into the shared m_oToolTip, so both
' routines must run after the form's controls and that tooltip object exist. Neither routine reads
' user input or talks to the reader, and running either one again only rewrites the same texts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports NITGEN.SDK.NBioBSP

Partial Public Class frmDemoSyleTia2
	Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------
    ' SyleTia2
    '---------------------------------------------------------------------------------

#Region "SyleTia2"

    ''' <summary>
    ''' Walks each group of offline controls in a fixed order, giving the n-th control of a group
    ''' message base+n. Example: if OF_INI_MIS_CMD were 300, OF_cmdGetMinutiae would get message
    ''' 312. Inserting a control in the middle of a group shifts every later message, so the table
    ''' and this list must change together.
    ''' </summary>
    Private Sub OF_IniMis()

        Dim iCont As Short

        ' The two labels share the OF_INI_MIS_LABEL base, at offsets 0 and 1.
        OF_cLabel_0.Text = GetMis(OF_INI_MIS_LABEL)
        OF_cLabel_1.Text = GetMis(OF_INI_MIS_LABEL + 1)

        ' Fixes the row-header width and drops any selection the grid starts with, so no row looks
        ' chosen before data is loaded.
        OF_DataGrid1.RowHeadersWidth = 24
        OF_DataGrid1.ClearSelection()
        ' Indexes columns 0 to 6 directly, so the grid must already hold at least seven columns or
        ' Columns(n) throws.
        OF_DataGrid1.Columns(0).HeaderText = GetMis(OF_INI_MIS_FLEX)
        OF_DataGrid1.Columns(1).HeaderText = GetMis(OF_INI_MIS_FLEX + 1)
        OF_DataGrid1.Columns(2).HeaderText = GetMis(OF_INI_MIS_FLEX + 2)
        OF_DataGrid1.Columns(3).HeaderText = GetMis(OF_INI_MIS_FLEX + 3)
        OF_DataGrid1.Columns(4).HeaderText = GetMis(OF_INI_MIS_FLEX + 4)
        OF_DataGrid1.Columns(5).HeaderText = GetMis(OF_INI_MIS_FLEX + 5)
        OF_DataGrid1.Columns(6).HeaderText = GetMis(OF_INI_MIS_FLEX + 6)

        ' Eleven frames take offsets 0 to 10 from OF_INI_MIS_FRAME.
        OF_cFrame_0.Text = GetMis(OF_INI_MIS_FRAME)
        OF_cFrame_1.Text = GetMis(OF_INI_MIS_FRAME + 1)
        OF_cFrame_2.Text = GetMis(OF_INI_MIS_FRAME + 2)
        OF_cFrame_3.Text = GetMis(OF_INI_MIS_FRAME + 3)
        OF_cFrame_4.Text = GetMis(OF_INI_MIS_FRAME + 4)
        OF_cFrame_5.Text = GetMis(OF_INI_MIS_FRAME + 5)
        OF_cFrame_6.Text = GetMis(OF_INI_MIS_FRAME + 6)
        OF_cFrame_7.Text = GetMis(OF_INI_MIS_FRAME + 7)
        OF_cFrame_8.Text = GetMis(OF_INI_MIS_FRAME + 8)
        OF_cFrame_9.Text = GetMis(OF_INI_MIS_FRAME + 9)
        OF_cFrame_10.Text = GetMis(OF_INI_MIS_FRAME + 10)

        ' The two check boxes and the four option buttons share one base, OF_INI_MIS_CHECK: the
        ' checks take offsets 0 and 1 and the options 2 to 5.
        OF_chkProHV.Text = GetMis(OF_INI_MIS_CHECK)
        OF_chkProHD.Text = GetMis(OF_INI_MIS_CHECK + 1)
        OF_OptVal1.Text = GetMis(OF_INI_MIS_CHECK + 2)
        OF_OptVal2.Text = GetMis(OF_INI_MIS_CHECK + 3)
        OF_OptVal3.Text = GetMis(OF_INI_MIS_CHECK + 4)
        OF_OptVal4.Text = GetMis(OF_INI_MIS_CHECK + 5)

        ' The command buttons take offsets 0 to 30 from OF_INI_MIS_CMD, in the same order their
        ' tooltips use below.
        OF_cmdSetUpKBio2.Text = GetMis(OF_INI_MIS_CMD)
        OF_cmdLock.Text = GetMis(OF_INI_MIS_CMD + 1)
        OF_cmdUnLock.Text = GetMis(OF_INI_MIS_CMD + 2)
        OF_cmdSetOfflineModeN.Text = GetMis(OF_INI_MIS_CMD + 3)
        OF_cmdSetOfflineModeF.Text = GetMis(OF_INI_MIS_CMD + 4)
        OF_cmdAccessValidation.Text = GetMis(OF_INI_MIS_CMD + 5)
        OF_cmdGetTALogCount.Text = GetMis(OF_INI_MIS_CMD + 6)
        OF_CmdDelAllTALog.Text = GetMis(OF_INI_MIS_CMD + 7)
        OF_cmdGetTALog.Text = GetMis(OF_INI_MIS_CMD + 8)
        OF_CmdSetTimeHV.Text = GetMis(OF_INI_MIS_CMD + 9)
        OF_CmdGetTimeHV.Text = GetMis(OF_INI_MIS_CMD + 10)
        OF_cmd_FWVersion.Text = GetMis(OF_INI_MIS_CMD + 11)
        OF_cmdGetMinutiae.Text = GetMis(OF_INI_MIS_CMD + 12)
        OF_cmdInstantMatching.Text = GetMis(OF_INI_MIS_CMD + 13)
        OF_cmdOutputUART.Text = GetMis(OF_INI_MIS_CMD + 14)
        OF_cUserChk.Text = GetMis(OF_INI_MIS_CMD + 15)
        OF_cUserAdd.Text = GetMis(OF_INI_MIS_CMD + 16)
        OF_cUserDel.Text = GetMis(OF_INI_MIS_CMD + 17)
        OF_cUserNum.Text = GetMis(OF_INI_MIS_CMD + 18)
        OF_cUserGet.Text = GetMis(OF_INI_MIS_CMD + 19)
        OF_cUserDelAll.Text = GetMis(OF_INI_MIS_CMD + 20)
        OF_cmdGetHamster.Text = GetMis(OF_INI_MIS_CMD + 21)
        OF_cmdGetKBio1.Text = GetMis(OF_INI_MIS_CMD + 22)
        OF_cmdGetKBio2.Text = GetMis(OF_INI_MIS_CMD + 23)
        OF_cFPUserAdd.Text = GetMis(OF_INI_MIS_CMD + 24)
        OF_cFPUserGetList.Text = GetMis(OF_INI_MIS_CMD + 25)
        OF_cFPUserDel.Text = GetMis(OF_INI_MIS_CMD + 26)
        OF_cFPUserDelAll.Text = GetMis(OF_INI_MIS_CMD + 27)
        OF_cmdMarLoad.Text = GetMis(OF_INI_MIS_CMD + 28)
        OF_cmdMarSave.Text = GetMis(OF_INI_MIS_CMD + 29)
        OF_cmdMarClear.Text = GetMis(OF_INI_MIS_CMD + 30)
        ' Uses the absolute message 51, not a base plus an offset, so its text stays the same if
        ' OF_INI_MIS_CMD moves.
        OF_cmdMarCancel.Text = GetMis(51)

        ' Tooltips come from a separate base, OF_INI_MIS_TIP_CMD, but each button keeps the same
        ' offset as its caption, so message base+k is always the tip for the button captioned by
        ' OF_INI_MIS_CMD+k.
        m_oToolTip.SetToolTip(OF_cmdSetUpKBio2, GetMis(OF_INI_MIS_TIP_CMD))
        m_oToolTip.SetToolTip(OF_cmdLock, GetMis(OF_INI_MIS_TIP_CMD + 1))
        m_oToolTip.SetToolTip(OF_cmdUnLock, GetMis(OF_INI_MIS_TIP_CMD + 2))
        m_oToolTip.SetToolTip(OF_cmdSetOfflineModeN, GetMis(OF_INI_MIS_TIP_CMD + 3))
        m_oToolTip.SetToolTip(OF_cmdSetOfflineModeF, GetMis(OF_INI_MIS_TIP_CMD + 4))
        m_oToolTip.SetToolTip(OF_cmdAccessValidation, GetMis(OF_INI_MIS_TIP_CMD + 5))
        m_oToolTip.SetToolTip(OF_cmdGetTALogCount, GetMis(OF_INI_MIS_TIP_CMD + 6))
        m_oToolTip.SetToolTip(OF_CmdDelAllTALog, GetMis(OF_INI_MIS_TIP_CMD + 7))
        m_oToolTip.SetToolTip(OF_cmdGetTALog, GetMis(OF_INI_MIS_TIP_CMD + 8))
        m_oToolTip.SetToolTip(OF_CmdSetTimeHV, GetMis(OF_INI_MIS_TIP_CMD + 9))
        m_oToolTip.SetToolTip(OF_CmdGetTimeHV, GetMis(OF_INI_MIS_TIP_CMD + 10))
        m_oToolTip.SetToolTip(OF_cmd_FWVersion, GetMis(OF_INI_MIS_TIP_CMD + 11))
        m_oToolTip.SetToolTip(OF_cmdGetMinutiae, GetMis(OF_INI_MIS_TIP_CMD + 12))
        m_oToolTip.SetToolTip(OF_cmdInstantMatching, GetMis(OF_INI_MIS_TIP_CMD + 13))
        m_oToolTip.SetToolTip(OF_cmdOutputUART, GetMis(OF_INI_MIS_TIP_CMD + 14))
        m_oToolTip.SetToolTip(OF_cUserChk, GetMis(OF_INI_MIS_TIP_CMD + 15))
        m_oToolTip.SetToolTip(OF_cUserAdd, GetMis(OF_INI_MIS_TIP_CMD + 16))
        m_oToolTip.SetToolTip(OF_cUserDel, GetMis(OF_INI_MIS_TIP_CMD + 17))
        m_oToolTip.SetToolTip(OF_cUserNum, GetMis(OF_INI_MIS_TIP_CMD + 18))
        m_oToolTip.SetToolTip(OF_cUserGet, GetMis(OF_INI_MIS_TIP_CMD + 19))
        m_oToolTip.SetToolTip(OF_cUserDelAll, GetMis(OF_INI_MIS_TIP_CMD + 20))
        m_oToolTip.SetToolTip(OF_cmdGetHamster, GetMis(OF_INI_MIS_TIP_CMD + 21))
        m_oToolTip.SetToolTip(OF_cmdGetKBio1, GetMis(OF_INI_MIS_TIP_CMD + 22))
        m_oToolTip.SetToolTip(OF_cmdGetKBio2, GetMis(OF_INI_MIS_TIP_CMD + 23))
        m_oToolTip.SetToolTip(OF_cFPUserAdd, GetMis(OF_INI_MIS_TIP_CMD + 24))
        m_oToolTip.SetToolTip(OF_cFPUserGetList, GetMis(OF_INI_MIS_TIP_CMD + 25))
        m_oToolTip.SetToolTip(OF_cFPUserDel, GetMis(OF_INI_MIS_TIP_CMD + 26))
        m_oToolTip.SetToolTip(OF_cFPUserDelAll, GetMis(OF_INI_MIS_TIP_CMD + 27))
        m_oToolTip.SetToolTip(OF_cmdMarLoad, GetMis(OF_INI_MIS_TIP_CMD + 28))
        m_oToolTip.SetToolTip(OF_cmdMarSave, GetMis(OF_INI_MIS_TIP_CMD + 29))
        m_oToolTip.SetToolTip(OF_cmdMarClear, GetMis(OF_INI_MIS_TIP_CMD + 30))
        ' Like its caption, this tooltip uses the absolute message 51, so the button shows the
        ' same string in both places.
        m_oToolTip.SetToolTip(OF_cmdMarCancel, GetMis(51))

        ' Reaches tab pages 0 to 2 by index, so SSTab2 must hold at least three pages.
        SSTab2.TabPages(0).Text = GetMis(OF_INI_MIS_TAB)
        SSTab2.TabPages(1).Text = GetMis(OF_INI_MIS_TAB + 1)
        SSTab2.TabPages(2).Text = GetMis(OF_INI_MIS_TAB + 2)

        ' Option buttons and check boxes get a second set of texts here, as tooltips from
        ' OF_INI_MIS_TIP_EDIT, separate from the captions set above.
        m_oToolTip.SetToolTip(OF_OptVal1, GetMis(OF_INI_MIS_TIP_EDIT))
        m_oToolTip.SetToolTip(OF_OptVal2, GetMis(OF_INI_MIS_TIP_EDIT + 1))
        m_oToolTip.SetToolTip(OF_OptVal3, GetMis(OF_INI_MIS_TIP_EDIT + 2))
        m_oToolTip.SetToolTip(OF_OptVal4, GetMis(OF_INI_MIS_TIP_EDIT + 3))
        m_oToolTip.SetToolTip(OF_chkProHV, GetMis(OF_INI_MIS_TIP_EDIT + 4))
        m_oToolTip.SetToolTip(OF_chkProHD, GetMis(OF_INI_MIS_TIP_EDIT + 5))
        ' The text boxes and user-id fields get no caption, only a tooltip, at offsets 6 to 11 of
        ' the same base.
        m_oToolTip.SetToolTip(OF_txtTALog1, GetMis(OF_INI_MIS_TIP_EDIT + 6))
        m_oToolTip.SetToolTip(OF_txtTALog2, GetMis(OF_INI_MIS_TIP_EDIT + 7))
        m_oToolTip.SetToolTip(OF_txtUART, GetMis(OF_INI_MIS_TIP_EDIT + 8))
        m_oToolTip.SetToolTip(OF_txtOutputFP, GetMis(OF_INI_MIS_TIP_EDIT + 9))
        m_oToolTip.SetToolTip(OF_tUserId, GetMis(OF_INI_MIS_TIP_EDIT + 10))
        m_oToolTip.SetToolTip(OF_tFPUserId, GetMis(OF_INI_MIS_TIP_EDIT + 11))

    End Sub

    ''' <summary>
    ''' Sets the texts of the main-tab SyleTia2 controls from absolute message numbers that do not
    ''' depend on the OF_ bases above. Like OF_IniMis, it needs m_oToolTip to be created already.
    ''' </summary>
    Public Sub IniMisSyleTia2()

        ' These numbers are absolute indexes into the message table, so reordering that table
        ' means editing each value here.
        cLabel_3.Text = GetMis(8)
        cFrame_8.Text = GetMis(38)
        cmdUserIdentifySyleTia2.Text = GetMis(108)
        ' The tooltip uses its own absolute message, separate from the button's caption.
        m_oToolTip.SetToolTip(cmdUserIdentifySyleTia2, GetMis(168))
        chkModoAuto.Text = GetMis(57)

    End Sub

#End Region

#Region "SyleTia2 - Controls"

#End Region

End Class

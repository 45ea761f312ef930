' Sets every caption and tooltip on the configuration form from texts returned by
' frmDemoSyleTia2.GetMis, using frmDemoSyleTia2.m_iTipHard to pick where the forty general
' parameter texts start. The general parameter labels and their editor tooltips read consecutive
' indices counted up from a per-hardware base. The seventeen network rows, the two frames and the
' command buttons read fixed indices or constants that do not depend on the hardware type. Each
' group of send buttons shares one caption and one tooltip, and EnableButtons runs only after
' every text has been assigned.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmDemoConfig
	Inherits System.Windows.Forms.Form
    'Calle: Sub IniMis
    'Objetivo: Inicializar Mensajes
	Private Sub IniMis()
        ' nIni and nIniTip are the bases for the general parameter labels and for the tooltips of
        ' their editors. Each Case branch sets both, so they are always set together and never
        ' mixed across hardware types. Because they are Short, the INI_MIS_PARCFG* and
        ' INI_MIS_TIP_CFG* constants assigned to them must fit in a Short. With Option Strict Off,
        ' converting the sums to GetMis's parameter type is done implicitly.
        Dim nIni, nIniTip As Short
        ' Only TIP_KBIO2_ON and TIP_KBIO2_OF have their own text sets. For example, when
        ' m_iTipHard equals TIP_KBIO2_OF, label 5 reads GetMis(INI_MIS_PARCFG3 + 5) and the
        ' tooltip of editor 5 reads GetMis(INI_MIS_TIP_CFG3 + 5).
        Select Case frmDemoSyleTia2.m_iTipHard
            Case TIP_KBIO2_ON
                nIni = INI_MIS_PARCFG2
                nIniTip = INI_MIS_TIP_CFG2
            Case TIP_KBIO2_OF
                nIni = INI_MIS_PARCFG3
                nIniTip = INI_MIS_TIP_CFG3
            ' Any other m_iTipHard value falls back to the CFG1 pair, including one that was never
            ' set. A new hardware type with its own texts needs its own Case here, or it will
            ' silently show the CFG1 texts.
            Case Else
                nIni = INI_MIS_PARCFG1
                nIniTip = INI_MIS_TIP_CFG1
        End Select
		
		' The window title comes from INI_MIS_WIN2 and is the same for every hardware type.
		Me.Text = frmDemoSyleTia2.GetMis(INI_MIS_WIN2)

		' Label n reads index nIni + n, so each base needs forty consecutive entries, from nIni
		' through nIni + 39. For example, if nIni were 100, lParCfg_0 would read 100 and
		' lParCfg_39 would read 139. Adding a forty-first label means reserving one more entry
		' after every base, not just one of them.
		lParCfg_0.Text = frmDemoSyleTia2.GetMis(nIni + 0)
		lParCfg_1.Text = frmDemoSyleTia2.GetMis(nIni + 1)
		lParCfg_2.Text = frmDemoSyleTia2.GetMis(nIni + 2)
		lParCfg_3.Text = frmDemoSyleTia2.GetMis(nIni + 3)
		lParCfg_4.Text = frmDemoSyleTia2.GetMis(nIni + 4)
		lParCfg_5.Text = frmDemoSyleTia2.GetMis(nIni + 5)
		lParCfg_6.Text = frmDemoSyleTia2.GetMis(nIni + 6)
		lParCfg_7.Text = frmDemoSyleTia2.GetMis(nIni + 7)
		lParCfg_8.Text = frmDemoSyleTia2.GetMis(nIni + 8)
		lParCfg_9.Text = frmDemoSyleTia2.GetMis(nIni + 9)
		lParCfg_10.Text = frmDemoSyleTia2.GetMis(nIni + 10)
		lParCfg_11.Text = frmDemoSyleTia2.GetMis(nIni + 11)
		lParCfg_12.Text = frmDemoSyleTia2.GetMis(nIni + 12)
		lParCfg_13.Text = frmDemoSyleTia2.GetMis(nIni + 13)
		lParCfg_14.Text = frmDemoSyleTia2.GetMis(nIni + 14)
		lParCfg_15.Text = frmDemoSyleTia2.GetMis(nIni + 15)
		lParCfg_16.Text = frmDemoSyleTia2.GetMis(nIni + 16)
		lParCfg_17.Text = frmDemoSyleTia2.GetMis(nIni + 17)
		lParCfg_18.Text = frmDemoSyleTia2.GetMis(nIni + 18)
		lParCfg_19.Text = frmDemoSyleTia2.GetMis(nIni + 19)
		lParCfg_20.Text = frmDemoSyleTia2.GetMis(nIni + 20)
		lParCfg_21.Text = frmDemoSyleTia2.GetMis(nIni + 21)
		lParCfg_22.Text = frmDemoSyleTia2.GetMis(nIni + 22)
		lParCfg_23.Text = frmDemoSyleTia2.GetMis(nIni + 23)
		lParCfg_24.Text = frmDemoSyleTia2.GetMis(nIni + 24)
		lParCfg_25.Text = frmDemoSyleTia2.GetMis(nIni + 25)
		lParCfg_26.Text = frmDemoSyleTia2.GetMis(nIni + 26)
		lParCfg_27.Text = frmDemoSyleTia2.GetMis(nIni + 27)
		lParCfg_28.Text = frmDemoSyleTia2.GetMis(nIni + 28)
		lParCfg_29.Text = frmDemoSyleTia2.GetMis(nIni + 29)
		lParCfg_30.Text = frmDemoSyleTia2.GetMis(nIni + 30)
		lParCfg_31.Text = frmDemoSyleTia2.GetMis(nIni + 31)
		lParCfg_32.Text = frmDemoSyleTia2.GetMis(nIni + 32)
		lParCfg_33.Text = frmDemoSyleTia2.GetMis(nIni + 33)
		lParCfg_34.Text = frmDemoSyleTia2.GetMis(nIni + 34)
		lParCfg_35.Text = frmDemoSyleTia2.GetMis(nIni + 35)
		lParCfg_36.Text = frmDemoSyleTia2.GetMis(nIni + 36)
		lParCfg_37.Text = frmDemoSyleTia2.GetMis(nIni + 37)
		lParCfg_38.Text = frmDemoSyleTia2.GetMis(nIni + 38)
		' This is the last offset, 39, which matches the highest-numbered general label and
		' editor.
		lParCfg_39.Text = frmDemoSyleTia2.GetMis(nIni + 39)
		
		' All forty general send buttons show the text at index 585. It is a literal, not an
		' offset from nIni, so the caption is the same whichever hardware branch was taken above.
		cmdEnviaCfg_0.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_1.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_2.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_3.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_4.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_5.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_6.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_7.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_8.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_9.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_10.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_11.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_12.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_13.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_14.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_15.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_16.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_17.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_18.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_19.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_20.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_21.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_22.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_23.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_24.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_25.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_26.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_27.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_28.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_29.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_30.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_31.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_32.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_33.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_34.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_35.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_36.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_37.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_38.Text = frmDemoSyleTia2.GetMis(585)
		cmdEnviaCfg_39.Text = frmDemoSyleTia2.GetMis(585)
		
		' Every general send button gets the tooltip at index 595. SetToolTip replaces any text
		' already attached to a control, so running IniMis again overwrites the tooltips instead
		' of adding to them.
		m_oToolTip.SetToolTip(cmdEnviaCfg_0, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_1, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_2, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_3, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_4, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_5, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_6, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_7, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_8, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_9, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_10, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_11, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_12, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_13, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_14, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_15, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_16, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_17, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_18, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_19, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_20, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_21, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_22, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_23, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_24, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_25, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_25, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_26, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_27, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_28, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_29, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_30, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_31, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_32, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_33, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_34, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_35, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_36, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_37, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_38, frmDemoSyleTia2.GetMis(595))
		m_oToolTip.SetToolTip(cmdEnviaCfg_39, frmDemoSyleTia2.GetMis(595))
		
		' Editor tooltips use the same offsets as the labels, counted from nIniTip instead of
		' nIni. eParCfg_n and lParCfg_n therefore describe the same parameter only while both stay
		' on offset n. Renumbering one control without the other breaks that pairing.
		m_oToolTip.SetToolTip(eParCfg_0, frmDemoSyleTia2.GetMis(nIniTip + 0))
		m_oToolTip.SetToolTip(eParCfg_1, frmDemoSyleTia2.GetMis(nIniTip + 1))
		m_oToolTip.SetToolTip(eParCfg_2, frmDemoSyleTia2.GetMis(nIniTip + 2))
		m_oToolTip.SetToolTip(eParCfg_3, frmDemoSyleTia2.GetMis(nIniTip + 3))
		m_oToolTip.SetToolTip(eParCfg_4, frmDemoSyleTia2.GetMis(nIniTip + 4))
		m_oToolTip.SetToolTip(eParCfg_5, frmDemoSyleTia2.GetMis(nIniTip + 5))
		m_oToolTip.SetToolTip(eParCfg_6, frmDemoSyleTia2.GetMis(nIniTip + 6))
		m_oToolTip.SetToolTip(eParCfg_7, frmDemoSyleTia2.GetMis(nIniTip + 7))
		m_oToolTip.SetToolTip(eParCfg_8, frmDemoSyleTia2.GetMis(nIniTip + 8))
		m_oToolTip.SetToolTip(eParCfg_9, frmDemoSyleTia2.GetMis(nIniTip + 9))
		m_oToolTip.SetToolTip(eParCfg_10, frmDemoSyleTia2.GetMis(nIniTip + 10))
		m_oToolTip.SetToolTip(eParCfg_11, frmDemoSyleTia2.GetMis(nIniTip + 11))
		m_oToolTip.SetToolTip(eParCfg_12, frmDemoSyleTia2.GetMis(nIniTip + 12))
		m_oToolTip.SetToolTip(eParCfg_13, frmDemoSyleTia2.GetMis(nIniTip + 13))
		m_oToolTip.SetToolTip(eParCfg_14, frmDemoSyleTia2.GetMis(nIniTip + 14))
		m_oToolTip.SetToolTip(eParCfg_15, frmDemoSyleTia2.GetMis(nIniTip + 15))
		m_oToolTip.SetToolTip(eParCfg_16, frmDemoSyleTia2.GetMis(nIniTip + 16))
		m_oToolTip.SetToolTip(eParCfg_17, frmDemoSyleTia2.GetMis(nIniTip + 17))
		m_oToolTip.SetToolTip(eParCfg_18, frmDemoSyleTia2.GetMis(nIniTip + 18))
		m_oToolTip.SetToolTip(eParCfg_19, frmDemoSyleTia2.GetMis(nIniTip + 19))
		m_oToolTip.SetToolTip(eParCfg_20, frmDemoSyleTia2.GetMis(nIniTip + 20))
		m_oToolTip.SetToolTip(eParCfg_21, frmDemoSyleTia2.GetMis(nIniTip + 21))
		m_oToolTip.SetToolTip(eParCfg_22, frmDemoSyleTia2.GetMis(nIniTip + 22))
		m_oToolTip.SetToolTip(eParCfg_23, frmDemoSyleTia2.GetMis(nIniTip + 23))
		m_oToolTip.SetToolTip(eParCfg_24, frmDemoSyleTia2.GetMis(nIniTip + 24))
		m_oToolTip.SetToolTip(eParCfg_25, frmDemoSyleTia2.GetMis(nIniTip + 25))
		m_oToolTip.SetToolTip(eParCfg_26, frmDemoSyleTia2.GetMis(nIniTip + 26))
		m_oToolTip.SetToolTip(eParCfg_27, frmDemoSyleTia2.GetMis(nIniTip + 27))
		m_oToolTip.SetToolTip(eParCfg_28, frmDemoSyleTia2.GetMis(nIniTip + 28))
		m_oToolTip.SetToolTip(eParCfg_29, frmDemoSyleTia2.GetMis(nIniTip + 29))
		m_oToolTip.SetToolTip(eParCfg_30, frmDemoSyleTia2.GetMis(nIniTip + 30))
		m_oToolTip.SetToolTip(eParCfg_31, frmDemoSyleTia2.GetMis(nIniTip + 31))
		m_oToolTip.SetToolTip(eParCfg_32, frmDemoSyleTia2.GetMis(nIniTip + 32))
		m_oToolTip.SetToolTip(eParCfg_33, frmDemoSyleTia2.GetMis(nIniTip + 33))
		m_oToolTip.SetToolTip(eParCfg_34, frmDemoSyleTia2.GetMis(nIniTip + 34))
		m_oToolTip.SetToolTip(eParCfg_35, frmDemoSyleTia2.GetMis(nIniTip + 35))
		m_oToolTip.SetToolTip(eParCfg_36, frmDemoSyleTia2.GetMis(nIniTip + 36))
		m_oToolTip.SetToolTip(eParCfg_37, frmDemoSyleTia2.GetMis(nIniTip + 37))
		m_oToolTip.SetToolTip(eParCfg_38, frmDemoSyleTia2.GetMis(nIniTip + 38))
		m_oToolTip.SetToolTip(eParCfg_39, frmDemoSyleTia2.GetMis(nIniTip + 39))
		
		' Network rows are numbered from 1, not from 0. Only row 1 uses a constant,
		' INI_MIS_PARNET. Rows 2 to 17 use hard-coded indices: row n reads 554 + n, so row 2 reads
		' 556 and row 17 reads 571. Those literals do not move if INI_MIS_PARNET is changed.
		lParCfgNet_1.Text = frmDemoSyleTia2.GetMis(INI_MIS_PARNET)
		lParCfgNet_2.Text = frmDemoSyleTia2.GetMis(556)
		lParCfgNet_3.Text = frmDemoSyleTia2.GetMis(557)
		lParCfgNet_4.Text = frmDemoSyleTia2.GetMis(558)
		lParCfgNet_5.Text = frmDemoSyleTia2.GetMis(559)
		lParCfgNet_6.Text = frmDemoSyleTia2.GetMis(560)
		lParCfgNet_7.Text = frmDemoSyleTia2.GetMis(561)
		lParCfgNet_8.Text = frmDemoSyleTia2.GetMis(562)
		lParCfgNet_9.Text = frmDemoSyleTia2.GetMis(563)
		lParCfgNet_10.Text = frmDemoSyleTia2.GetMis(564)
		lParCfgNet_11.Text = frmDemoSyleTia2.GetMis(565)
		lParCfgNet_12.Text = frmDemoSyleTia2.GetMis(566)
		lParCfgNet_13.Text = frmDemoSyleTia2.GetMis(567)
		lParCfgNet_14.Text = frmDemoSyleTia2.GetMis(568)
		lParCfgNet_15.Text = frmDemoSyleTia2.GetMis(569)
		lParCfgNet_16.Text = frmDemoSyleTia2.GetMis(570)
		' This is the seventeenth and last network label, at index 571.
		lParCfgNet_17.Text = frmDemoSyleTia2.GetMis(571)
		
		' All seventeen network send buttons share the caption at index 586, which is separate
		' from the general send buttons' 585.
		cmdEnviaCfgNet_1.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_2.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_3.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_4.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_5.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_6.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_7.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_8.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_9.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_10.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_11.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_12.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_13.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_14.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_15.Text = frmDemoSyleTia2.GetMis(586)
		cmdEnviaCfgNet_16.Text = frmDemoSyleTia2.GetMis(586)
		' This is the last network send caption. There is no row 0 in the network group.
		cmdEnviaCfgNet_17.Text = frmDemoSyleTia2.GetMis(586)
		
		' Every network send button gets the tooltip at index 596. As with the general group, each
		' send button's tooltip index is its caption index plus 10.
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_1, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_2, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_3, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_4, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_5, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_6, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_7, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_8, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_9, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_10, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_11, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_12, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_13, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_14, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_15, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_16, frmDemoSyleTia2.GetMis(596))
		m_oToolTip.SetToolTip(cmdEnviaCfgNet_17, frmDemoSyleTia2.GetMis(596))
		
		' This follows the same pattern as the network labels, with row 1 on a constant and the
		' other rows on literals: row n reads 599 + n, so row 2 reads 601 and row 17 reads 616.
		' Changing INI_MIS_TIP_CFG_NET moves only row 1's tooltip.
		m_oToolTip.SetToolTip(eParCfgNet_1, frmDemoSyleTia2.GetMis(INI_MIS_TIP_CFG_NET))
		m_oToolTip.SetToolTip(eParCfgNet_2, frmDemoSyleTia2.GetMis(601))
		m_oToolTip.SetToolTip(eParCfgNet_3, frmDemoSyleTia2.GetMis(602))
		m_oToolTip.SetToolTip(eParCfgNet_4, frmDemoSyleTia2.GetMis(603))
		m_oToolTip.SetToolTip(eParCfgNet_5, frmDemoSyleTia2.GetMis(604))
		m_oToolTip.SetToolTip(eParCfgNet_6, frmDemoSyleTia2.GetMis(605))
		m_oToolTip.SetToolTip(eParCfgNet_7, frmDemoSyleTia2.GetMis(606))
		m_oToolTip.SetToolTip(eParCfgNet_8, frmDemoSyleTia2.GetMis(607))
		m_oToolTip.SetToolTip(eParCfgNet_9, frmDemoSyleTia2.GetMis(608))
		m_oToolTip.SetToolTip(eParCfgNet_10, frmDemoSyleTia2.GetMis(609))
		m_oToolTip.SetToolTip(eParCfgNet_11, frmDemoSyleTia2.GetMis(610))
		m_oToolTip.SetToolTip(eParCfgNet_12, frmDemoSyleTia2.GetMis(611))
		m_oToolTip.SetToolTip(eParCfgNet_13, frmDemoSyleTia2.GetMis(612))
		m_oToolTip.SetToolTip(eParCfgNet_14, frmDemoSyleTia2.GetMis(613))
		m_oToolTip.SetToolTip(eParCfgNet_15, frmDemoSyleTia2.GetMis(614))
		m_oToolTip.SetToolTip(eParCfgNet_16, frmDemoSyleTia2.GetMis(615))
		' This is the seventeenth network editor tooltip, closing the network block.
		m_oToolTip.SetToolTip(eParCfgNet_17, frmDemoSyleTia2.GetMis(616))
		
		' Frame1 reads its title from the constant INI_MIS_FRAME2, while Frame2 uses the literal
		' 576. Neither depends on m_iTipHard.
		Frame1.Text = frmDemoSyleTia2.GetMis(INI_MIS_FRAME2)
		Frame2.Text = frmDemoSyleTia2.GetMis(576)
		' Only cmdGetConfig uses a constant. The other four command captions are the literals 581
		' to 584, in the order cmdFactoryConfig0, cmdGetConfigNet, cmdFactoryConfig1,
		' cmdApplyConfig.
		cmdGetConfig.Text = frmDemoSyleTia2.GetMis(INI_MIS_CMD2)
		cmdFactoryConfig0.Text = frmDemoSyleTia2.GetMis(581)
		cmdGetConfigNet.Text = frmDemoSyleTia2.GetMis(582)
		cmdFactoryConfig1.Text = frmDemoSyleTia2.GetMis(583)
		cmdApplyConfig.Text = frmDemoSyleTia2.GetMis(584)
		
		' Each literal tooltip index here is its button's caption index plus 10: 581 → 591, 582 →
		' 592, 583 → 593 and 584 → 594. cmdGetConfig instead pairs INI_MIS_CMD2 with
		' INI_MIS_TIP_CMD, so that pair has to be kept in step separately.
		m_oToolTip.SetToolTip(cmdGetConfig, frmDemoSyleTia2.GetMis(INI_MIS_TIP_CMD))
		m_oToolTip.SetToolTip(cmdFactoryConfig0, frmDemoSyleTia2.GetMis(591))
		m_oToolTip.SetToolTip(cmdGetConfigNet, frmDemoSyleTia2.GetMis(592))
		m_oToolTip.SetToolTip(cmdFactoryConfig1, frmDemoSyleTia2.GetMis(593))
		m_oToolTip.SetToolTip(cmdApplyConfig, frmDemoSyleTia2.GetMis(594))
		
		' EnableButtons runs after every text and tooltip has been assigned. Anything it changes
		' on these controls is therefore not overwritten by the assignments above, and moving this
		' call earlier would change that.
		EnableButtons()
	End Sub
End Class

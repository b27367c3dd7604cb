' Starts up the main vaccination-record window and wires up its menus and field editors. Load runs
' a fixed sequence. A modal pass dialog and a command-line check set intUserComplet, then system
' settings and the database type are read. After that the doctor list and phrase master are
' loaded, the doctor combo is filled, and an OLE DB connection is opened into SolmelioConn. Menu
' handlers each open a settings, search, manual or about window. Each record text box's
' double-click puts the box in the shared field objText, a caption in its Tag and an editor kind
' in intCommentFlag, then calls Set_Data, which shows the matching editor form and clears objText
' afterwards.
Imports System.Data.OleDb

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '起動
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every step of Load shares this one Try, so an exception at any step skips all later
        ' steps. For example, a failure while reading doctor data leaves cmbDoctor empty and the
        ' connection at the end unopened.
        Try
            Dim intRtn, intCount As Integer

            Dim strLine As String

            intFreeDay = 30 '仮登録のフリー日数 

            ' These fields are assigned before the pass dialog below is shown, so they already
            ' hold their values while it is open.
            strProductID1 = "BH8"
            strProductID2 = "8U"
            intPassHoushiki = 1

            '作成日
            txtCreateDay.Value = Date.Today

            strMemberHP = "http://www.vendor.example/pass/member_beltador.htm"

            ' Shown modally with this form as owner before any other setup. Load continues only
            ' after the dialog closes, and the dialog is disposed at once because it is not
            ' reused.
            Dim frmPass As New frmKaniPass
            frmPass.ShowInTaskbar = False
            frmPass.ShowDialog(Me)
            frmPass.Dispose()

            ' The command line is checked after the dialog, so a trimmed argument equal to the
            ' literal here sets intUserComplet to 1 whatever value the dialog left.
            strLine = Get_CommandLine()
            If strLine.Length > 0 Then
                If strLine.Trim = "Debug55" Then
                    intUserComplet = 1
                End If
            End If

            ' A value of -1 stops the program with End, which ends the process at once without
            ' raising the form's closing events. A value of 0 only marks the title as trial
            ' further down, and any other value lets startup continue unmarked.
            If intUserComplet = -1 Then
                End
            End If

            ' The suffix is added to the designer title; the trial marker near the end of setup is
            ' appended after it.
            Me.Text = Me.Text & " Dynamics"

            'システム辞書取得
            intRtn = Get_Sys()

            ' The return codes of these reads are stored in intRtn and not tested, so whether
            ' setup proceeds depends only on whether a call throws.
            intRtn = Get_Sys_Solmelio()

            'DBタイプ取得
            intRtn = Get_Sys_DBType()

            ' Assigned before the database settings are read below, so it is already set when
            ' Get_SysADO or Get_Sys_Compact runs.
            strDefaultFileName = "Vaccination.sdf"

            ' intDBType comes from Get_Sys_DBType above. A value of 1 reads SQL Server settings
            ' and any other value reads Compact settings.
            If intDBType = 1 Then
                intRtn = Get_SysADO() 'SQLserver
            Else
                intRtn = Get_Sys_Compact() 'Compact
            End If

            ' Prompts only when both file settings are empty. The dialog uses the default instance
            ' of frmOptionDB3 and closes before the connection strings below are built.
            If strDBFilename.Length = 0 AndAlso strDBFileNameCE.Length = 0 Then
                MessageBox.Show("データベースの設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'オプション表示
                frmOptionDB3.ShowDialog(Me)
            End If

            ' Each branch loads the doctor list from its own database. The phrase master is a
            ' Compact file in either mode, so it is loaded after both.
            If intDBType = 1 Then
                'DB名設定
                strConnectionString = Create_Connection()
                intRtn = Set_DoctorData()
            Else
                strConnectionStringCE = Create_Connection_Compact()
                intRtn = Set_DoctorData_Compact()
            End If
            intRtn = Set_MasterData_Compact()

            '製品登録情報
            If intUserComplet = 0 Then
                ' Appended only when intUserComplet is exactly 0; a value of -1 never reaches this
                ' line because End has already run.
                Me.Text = Me.Text & " - 試用中"
            End If

            'マニュアル追加 2012.10.30
            mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath() & "\manual.pdf")

            ' Cleared first so the combo holds only entries from this load.
            cmbDoctor.Items.Clear()
            ' Slots 1 to 20 of strDoctorName are scanned and empty names are skipped, so a combo
            ' position no longer matches its slot. The two-digit prefix keeps the slot number:
            ' slot 7 holding ABC becomes 07ABC, and slot 12 becomes 12 followed by its name.
            For intCount = 1 To 20
                If strDoctorName(intCount).Length > 0 Then
                    cmbDoctor.Items.Add(intCount.ToString("00") & strDoctorName(intCount))
                End If
            Next intCount

            ' Assumes the tab control has at least two pages; pages 0 and 1 are given the system
            ' control color.
            TabControl1.TabPages(0).BackColor = SystemColors.Control
            TabControl1.TabPages(1).BackColor = SystemColors.Control

            ' Asks for connection settings only when strSolmelioDBName is empty, and the dialog
            ' closes before the connection string below is built.
            If strSolmelioDBName.Length = 0 Then
                MessageBox.Show("Dynamicsの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                'オプション表示
                frmSolmelioSetting.ShowDialog(Me)
            End If

            strSolmelioConnection = Create_ConnectionStringSolmelio("")
            ' The connection is stored in a field and left open when Load returns. SolmelioCmd is
            ' created here with no connection or command text assigned.
            SolmelioConn = New OleDbConnection(strSolmelioConnection)
            SolmelioCmd = New OleDbCommand
            SolmelioConn.Open()
            ' SolmelioConnOpen becomes True only when Open returns without throwing.
            SolmelioConnOpen = True

        Catch ex As Exception
            ' A connection failure shows its own dialog and sets SolmelioConnOpen to False. Any other
            ' exception is shown with its own message.
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("Dynamicsに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                SolmelioConnOpen = False
            Else
                ' In this branch SolmelioConnOpen keeps whatever value it had before, and no later
                ' step of Load runs.
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try

    End Sub

    '終了
    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        ' Close raises the form's closing events, unlike the End statement used in Load.
        Me.Close()
    End Sub

    '環境設定(履歴)
    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click
        'オプション表示
        Dim frmOptionMain As New frmOption
        ' Each menu handler follows the same pattern. It creates a new dialog instance, hides it
        ' from the taskbar, shows it modally with this form as owner, and disposes it as soon as
        ' ShowDialog returns.
        frmOptionMain.ShowInTaskbar = False
        frmOptionMain.ShowDialog(Me)
        frmOptionMain.Dispose()
    End Sub

    Private Sub mnuToolDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolDB.Click
        'オプション表示
        Dim frmOptionMain As New frmOptionDB3
        ' A fresh frmOptionDB3 is created here, whereas Load shows the form's default instance on
        ' first start.
        frmOptionMain.ShowInTaskbar = False
        frmOptionMain.ShowDialog(Me)
        frmOptionMain.Dispose()
    End Sub

    Private Sub mnuToolDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolDoctor.Click
        Dim frmDoctor As New frmDoctor
        frmDoctor.ShowInTaskbar = False
        frmDoctor.ShowDialog(Me)
        frmDoctor.Dispose()
    End Sub

    Private Sub mnuToolHost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolHost.Click
        ' This is the same settings dialog Load shows when strSolmelioDBName is empty. The
        ' connection opened in Load is not rebuilt or reopened when it closes.
        Dim frmHost As New frmSolmelioSetting
        frmHost.ShowInTaskbar = False
        frmHost.ShowDialog(Me)
        frmHost.Dispose()
    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opens the PDF with whatever program the shell associates with it. The menu item was
        ' enabled in Load only if the file existed at that time, and the file is not checked again
        ' here.
        System.Diagnostics.Process.Start(Get_AppPath() & "\manual.pdf")
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim frmAbout As New frmAbout2
        frmAbout.ShowInTaskbar = False
        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()
    End Sub

    '検索
    Private Sub mnuHistorySearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistorySearch.Click
        ' Follows the same new-instance, modal, dispose pattern as the menu handlers above.
        Dim frmSearch As New frmSearch
        frmSearch.ShowInTaskbar = False
        frmSearch.ShowDialog(Me)
        frmSearch.Dispose()
    End Sub

    Private Sub txtDoc1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc1.DoubleClick
        ' objText is the only link from this handler to its box, because Set_Data takes no
        ' arguments. It stays set while the editor dialog is open, and Set_Data clears it
        ' afterwards.
        objText = txtDoc1
        ' The Tag string is overwritten on every double-click, so any Tag set in the designer is
        ' replaced. The caption names the vaccine and the dose.
        objText.Tag = "狂犬病　1回目"
        ' In Set_Data, the value 4 picks frmCreatDate2.
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDoc2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc2.DoubleClick
        objText = txtDoc2
        objText.Tag = "狂犬病　2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDoc3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoc3.DoubleClick
        objText = txtDoc3
        objText.Tag = "狂犬病　3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPT1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPT1.DoubleClick
        objText = txtDPT1
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風)　1回目"
        ' In Set_Data, the value 1 picks frmCreatDate. Most vaccine boxes in this file use either
        ' 1 or 4, and the two values open different editors.
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPT2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPT2.DoubleClick
        objText = txtDPT2
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風)　2回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPT3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPT3.DoubleClick
        objText = txtDPT3
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風)　3回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPT4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPT4.DoubleClick
        objText = txtDPT4
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風)　4回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPTIPV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPTIPV1.DoubleClick
        objText = txtDPTIPV1
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風、不活化ポリオ)　1回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPTIPV2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPTIPV2.DoubleClick
        objText = txtDPTIPV2
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風、不活化ポリオ)　2回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPTIPV3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPTIPV3.DoubleClick
        objText = txtDPTIPV3
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風、不活化ポリオ)　3回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDPTIPV4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDPTIPV4.DoubleClick
        objText = txtDPTIPV4
        objText.Tag = "DPT(ジフテリア、百日咳、破傷風、不活化ポリオ)　4回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtDT_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDT.DoubleClick
        objText = txtDT
        objText.Tag = "DPT(ジフテリア、破傷風)"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMeasles_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMeasles.DoubleClick
        objText = txtMeasles
        objText.Tag = "Measles(麻疹（はしか）)"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtTOPV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTOPV1.DoubleClick
        objText = txtTOPV1
        objText.Tag = "TOPV(経口生ポリオ)　1回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtTOPV2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTOPV2.DoubleClick
        objText = txtTOPV2
        objText.Tag = "TOPV(経口生ポリオ)　2回目"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtTuhan_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTuhan.DoubleClick
        objText = txtTuhan
        objText.Tag = "ツベリクリン反応"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtTuhan2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTuhan2.DoubleClick
        objText = txtTuhan2
        objText.Tag = "ツベリクリン反応結果"
        ' Only this handler uses 5, which opens frmCreatMantoux for the reaction result. The
        ' reaction date box above uses 4.
        intCommentFlag = 5 '判定
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtZuimaku_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZuimaku.DoubleClick
        objText = txtZuimaku
        objText.Tag = "髄膜炎菌"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtBCG_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBCG.DoubleClick
        objText = txtBCG
        objText.Tag = "BCG"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtBCGComment_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBCGComment.DoubleClick
        objText = txtBCGComment
        objText.Tag = "BCGの注釈"
        ' Only this handler uses 2, which opens frmCreatBCG for the BCG note.
        intCommentFlag = 2
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtRubella_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRubella.DoubleClick
        objText = txtRubella
        objText.Tag = "Rubella（風疹）"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMumps_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMumps.DoubleClick
        objText = txtMumps
        objText.Tag = "Mumps（流行性耳下腺炎（おたふくかぜ））"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHA1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHA1.DoubleClick
        objText = txtHA1
        objText.Tag = "Hepatitis A（A型肝炎）1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHA2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHA2.DoubleClick
        objText = txtHA2
        objText.Tag = "Hepatitis A（A型肝炎）2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHA3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHA3.DoubleClick
        objText = txtHA3
        objText.Tag = "Hepatitis A（A型肝炎）3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHB1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHB1.DoubleClick
        objText = txtHB1
        objText.Tag = "Hepatitis B（Ｂ型肝炎）1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHB2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHB2.DoubleClick
        objText = txtHB2
        objText.Tag = "Hepatitis B（Ｂ型肝炎）2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHB3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHB3.DoubleClick
        objText = txtHB3
        objText.Tag = "Hepatitis B（Ｂ型肝炎）3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHPV1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPV1.DoubleClick
        objText = txtHPV1
        objText.Tag = "子宮頸がん 1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHPV2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPV2.DoubleClick
        objText = txtHPV2
        objText.Tag = "子宮頸がん 2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHPV3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHPV3.DoubleClick
        objText = txtHPV3
        objText.Tag = "子宮頸がん 3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtChickenPOX_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChickenPOX.DoubleClick
        objText = txtChickenPOX
        objText.Tag = "ChickenPOX Varicella（水痘（水ぼうそう））"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHib1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHib1.DoubleClick
        objText = txtHib1
        objText.Tag = "Hib（ヒブ）1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHib2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHib2.DoubleClick
        objText = txtHib2
        objText.Tag = "Hib（ヒブ）2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHib3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHib3.DoubleClick
        objText = txtHib3
        objText.Tag = "Hib（ヒブ）3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtHib4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHib4.DoubleClick
        objText = txtHib4
        objText.Tag = "Hib（ヒブ）4回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtJE1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJE1.DoubleClick
        objText = txtJE1
        objText.Tag = "日本脳炎　1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtJE2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJE2.DoubleClick
        objText = txtJE2
        objText.Tag = "日本脳炎　2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtJE3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJE3.DoubleClick
        objText = txtJE3
        objText.Tag = "日本脳炎　3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtJE4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJE4.DoubleClick
        objText = txtJE4
        objText.Tag = "日本脳炎　4回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtNoen_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNoen.DoubleClick
        objText = txtNoen
        objText.Tag = "ダニ媒介性脳炎"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtPC1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPC1.DoubleClick
        objText = txtPC1
        objText.Tag = "PC（肺炎球菌）1回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtPC2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPC2.DoubleClick
        objText = txtPC2
        objText.Tag = "PC（肺炎球菌）2回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtPC3_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPC3.DoubleClick
        objText = txtPC3
        objText.Tag = "PC（肺炎球菌）3回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtPC4_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPC4.DoubleClick
        objText = txtPC4
        objText.Tag = "PC（肺炎球菌）4回目"
        intCommentFlag = 4 '日付
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMeasles_Date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMeasles_Date.DoubleClick
        objText = txtMeasles_Date
        objText.Tag = "Measles（麻疹（はしか））感染日"
        ' All four infection-date boxes use 1, the same editor as the vaccine boxes, rather than
        ' the date editor chosen by 4.
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMeasles_Comment_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMeasles_Comment.DoubleClick
        objText = txtMeasles_Comment
        objText.Tag = "Measles（麻疹（はしか））"
        ' The value 3 opens frmCreatKotai. It is shared by the four comment boxes for measles,
        ' mumps, rubella and chickenpox.
        intCommentFlag = 3
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMumps_Date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMumps_Date.DoubleClick
        objText = txtMumps_Date
        objText.Tag = "Mumps（流行性耳下腺炎（おたふく））感染日"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtMumps_Comment_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMumps_Comment.DoubleClick
        objText = txtMumps_Comment
        objText.Tag = "Mumps（流行性耳下腺炎（おたふく））抗体価等"
        intCommentFlag = 3
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtRubella_Date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRubella_Date.DoubleClick
        objText = txtRubella_Date
        objText.Tag = "Rubells（風疹）感染日"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtRubella_Comment_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRubella_Comment.DoubleClick
        objText = txtRubella_Comment
        objText.Tag = "Rubells（風疹）抗体価等"
        intCommentFlag = 3
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtTifusu_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTifusu.DoubleClick
        objText = txtTifusu
        objText.Tag = "腸チフス"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtChickenPOX_Date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChickenPOX_Date.DoubleClick
        objText = txtChickenPOX_Date
        objText.Tag = "ChickenPOX Varicella（水痘（水ぼうそう））感染日"
        intCommentFlag = 1
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    Private Sub txtChickenPOX_Comment_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtChickenPOX_Comment.DoubleClick
        objText = txtChickenPOX_Comment
        objText.Tag = "ChickenPOX Varicella（水痘（水ぼうそう））抗体価等"
        intCommentFlag = 3
        Dim intRtn As Integer
        intRtn = Set_Data()
    End Sub

    ''' <summary>
    ''' Resets the patient identity fields, the sex combo and every box that has a double-click
    ''' editor in this file to empty. txtCreateDay and cmbDoctor are left unchanged. No Return
    ''' statement is reached, so the result is always 0.
    ''' </summary>
    Private Function Clear_Fields() As Integer

        ' The wait cursor stays up while the resets run and is set back to the default at the end.
        Cursor.Current = Cursors.WaitCursor

        txtCode.Text = ""
        txtName.Text = ""
        txtFurigana.Text = ""
        txtRomaji.Text = ""
        txtBirthday.Text = ""

        cmbSex.Text = ""

        txtDPT1.Text = ""
        txtDPT2.Text = ""
        txtDPT3.Text = ""
        txtDPT4.Text = ""
        txtDPTIPV1.Text = ""
        txtDPTIPV2.Text = ""
        txtDPTIPV3.Text = ""
        txtDPTIPV4.Text = ""
        txtDT.Text = ""
        txtTOPV1.Text = ""
        txtTOPV2.Text = ""
        txtBCG.Text = ""
        txtBCGComment.Text = ""
        txtMeasles.Text = ""
        txtRubella.Text = ""
        txtMumps.Text = ""
        txtHB1.Text = ""
        txtHB2.Text = ""
        txtHB3.Text = ""
        txtHA1.Text = ""
        txtHA2.Text = ""
        txtHA3.Text = ""

        txtHPV1.Text = ""
        txtHPV2.Text = ""
        txtHPV3.Text = ""

        txtDoc1.Text = ""
        txtDoc2.Text = ""
        txtDoc3.Text = ""

        txtJE1.Text = ""
        txtJE2.Text = ""
        txtJE3.Text = ""
        txtJE4.Text = ""
        txtTifusu.Text = ""
        txtNoen.Text = ""
        txtZuimaku.Text = ""
        txtChickenPOX.Text = ""
        txtHib1.Text = ""
        txtHib2.Text = ""
        txtHib3.Text = ""
        txtHib4.Text = ""
        txtPC1.Text = ""
        txtPC2.Text = ""
        txtPC3.Text = ""
        txtPC4.Text = ""

        txtMeasles_Date.Text = ""
        txtMeasles_Comment.Text = ""

        txtRubella_Date.Text = ""
        txtRubella_Comment.Text = ""

        txtMumps_Date.Text = ""
        txtMumps_Comment.Text = ""

        txtChickenPOX_Date.Text = ""
        txtChickenPOX_Comment.Text = ""

        txtTuhan.Text = ""
        txtTuhan2.Text = ""

        Cursor.Current = Cursors.Default

    End Function
    ''' <summary>
    ''' Chooses the editor from intCommentFlag, which the calling handler must set first. The values
    ''' map as 1 to frmCreatDate, 2 to frmCreatBCG, 3 to frmCreatKotai, 4 to frmCreatDate2 and 5 to
    ''' frmCreatMantoux; any other value falls back to frmCreatDate. Like Clear_Fields, it always
    ''' returns 0.
    ''' </summary>
    Private Function Set_Data() As Integer
        Dim frmEdit As System.Windows.Forms.Form

        If intCommentFlag = 1 Then '予防接種
            ' These are the forms' default instances rather than new ones. Whichever one is chosen
            ' is disposed once its dialog closes.
            frmEdit = frmCreatDate
        ElseIf intCommentFlag = 2 Then 'BCG
            frmEdit = frmCreatBCG
        ElseIf intCommentFlag = 3 Then '抗体価
            frmEdit = frmCreatKotai
        ElseIf intCommentFlag = 4 Then 'その他 日付
            frmEdit = frmCreatDate2
        ElseIf intCommentFlag = 5 Then 'ツベリクリン反応
            frmEdit = frmCreatMantoux
        Else
            frmEdit = frmCreatDate
        End If

        frmEdit.ShowInTaskbar = False
        frmEdit.ShowDialog(Me)
        frmEdit.Dispose()

        ' Cleared after the dialog returns, so objText is Nothing whenever no editor from this
        ' file is open.
        objText = Nothing

    End Function

    Private Sub txtRomaji_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRomaji.Enter

        ' Fills the romaji box only when the furigana box has text and the romaji box is still
        ' empty, so text the user has typed there is never replaced.
        If txtFurigana.Text.Length > 0 AndAlso txtRomaji.Text.Length = 0 Then
            ' Requires a half-width space at position 1 or later. For example, 'あい うえ' has its
            ' space at position 2 and is converted. Text with no such space, or whose first space
            ' is at position 0, is left alone.
            If txtFurigana.Text.IndexOf(" ") >= 1 Then
                txtRomaji.Text = Convert_Romaji(txtFurigana.Text)
            End If
        End If

    End Sub
End Class

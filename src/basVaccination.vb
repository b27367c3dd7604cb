' Keeps the clinic and doctor settings, loads lookup tables, moves one patient's vaccination
' record between the main form and a database, and prints that record as an English certificate.
' Get_Sys and Put_Sys read and write the settings in Vaccination.ini. The doctor and master
' loaders fill the shared module arrays that the rest of the code indexes by slot number.
' Show_Data_Compact and Show_Data_SQL copy the first row of a query into frmMain's controls,
' Save_Data turns those controls back into an INSERT that replaces the patient's row in one
' transaction, and Print_Sheet fills the report template from the same controls. A doctor travels
' as a two-digit slot number at the start of the combo text and as "English && Japanese" in the
' database, and the conversion helpers split such "&&" values for printing.
Option Strict On

Imports System.Text
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe

Module basVaccination
    '
    ' --- システムで共通の項目 ---
    Public strUserName As String
    ''' <summary>
    ''' Clinic details printed on the certificate: strUserName goes at the top and these three at
    ''' the foot. Get_Sys fills all of them from the Option section of Vaccination.ini and Put_Sys
    ''' writes them back, each under its own key, so adding a field means adding its key in both
    ''' routines.
    ''' </summary>
    Public strUserName2 As String
    Public strUserAddress As String
    Public strUserTel As String
    Public strUserFAX As String
    '
    ' --- その他項目 ---
    Public objText As TextBox
    '
    ' --- 各種フォルダ情報 ---
    Public strPrinterName As String
    ''' <summary>
    ''' When this is empty, Print_Sheet prints or previews without saving a PDF. When it is set, it
    ''' is the root below which a three-level folder tree per patient number is made. Get_Sys loads
    ''' it from the SaveForderName key.
    ''' </summary>
    Public strSaveForderName As String
    '
    ' --- 医師情報 ---
    Public strDoctorName(20) As String
    ''' <summary>
    ''' The doctor arrays have slots 0 to 20. The loaders fill them from 1; slot 0 holds only the
    ''' names of a loaded record whose doctor is not in the table.
    ''' </summary>
    Public strDoctorName_English(20) As String
    ''' <summary>
    ''' Print_Sheet prints the address at the combo's slot into AA64. The Show_Data routines fill
    ''' only the two name arrays at slot 0 and never this one, so slot 0 keeps the empty address the
    ''' doctor loaders left there.
    ''' </summary>
    Public strDoctor_Email(20) As String
    '
    ' --- コメント用データ ---
    Public strCommentTime(100) As String
    ''' <summary>
    ''' Each Japanese array pairs by index with its _English partner. Set_MasterData_Compact clears
    ''' all 101 slots of the eight arrays and then fills each pair from slot 1, choosing the pair by
    ''' each row's category code, so slot 0 is left empty.
    ''' </summary>
    Public strCommentTime_English(100) As String
    Public strCommentBCG(100) As String
    Public strCommentBCG_English(100) As String
    Public strMantoux(100) As String
    Public strMantoux_English(100) As String
    Public strCommentOther(100) As String
    Public strCommentOther_English(100) As String
    Public intCommentFlag As Integer = 0
    ''' <summary>
    ''' After Set_MasterData_Compact each count equals the highest slot filled in its pair of
    ''' arrays, so valid entries run from 1 to the count. Zero means that category had no usable
    ''' rows.
    ''' </summary>
    Public intCommentTimeCount As Integer
    Public intCommentBCGCount As Integer
    Public intCommentOtherCount As Integer
    Public intMantouxCount As Integer
    '
    ' --- ホストコンピュータの種類 ---
    Public intHostType As Integer = 0
    '
    '
    '印刷の実行
    Public Function Print_Sheet() As Integer
        '
        ' --- 変数の定義 ---
        Dim strTitle As String
        ' Builds the certificate from the current contents of frmMain. It opens the .xls template
        ' in the program folder, writes the clinic, patient, dose and doctor cells, and then
        ' either shows a preview or prints to the configured printer; when a save folder is set,
        ' printing also writes a PDF copy. Nothing is read from the database here, so whatever is
        ' on screen, saved or not, is what gets printed. The function's result is never assigned,
        ' so it returns 0.
        Dim strDate As String
        '
        Dim intWResult As Integer
        Dim blnWResult As Boolean
        Dim intWCode As Integer

        Dim strTempForderName As String
        Dim strTempFileName As String
        Dim strXLSFile As String
        '
        Dim strWCode As String
        Dim intWID As Integer
        Dim strBirthday As String
        '
        Dim strDoctor As String
        '
        Dim XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
        '
        strTitle = "予防接種証明書"
        ' The patient number must be a plain integer. A blank or non-numeric code makes
        ' Integer.Parse throw before any report work starts. The number is used only to build the
        ' PDF folder path.
        intWCode = Integer.Parse(frmMain.txtCode.Text)
        '
            If strSaveForderName.Length > 0 Then
                ' The PDF goes three folders deep, grouping patients by thousands and then by
                ' hundreds, each level padded to nine digits. For patient 12345, Fix(12.345)*1000
                ' gives 12000 and Fix(123.45)*100 gives 12300, so the folder is the save folder
                ' followed by \000012000\000012300\000012345.
                strTempForderName = strSaveForderName & "\" & Format(Fix(intWCode / 1000) * 1000, "000000000") & "\" _
                                  & Format(Fix(intWCode / 100) * 100, "000000000") & "\" _
                                  & Format(intWCode, "000000000")
            Else
                strTempForderName = ""
            End If
            If strTempForderName.Length > 0 Then
                ' The file name carries the issue date with its slashes removed, so a date typed
                ' as yyyy/mm/dd becomes yyyymmdd. One PDF is therefore kept per patient per issue
                ' date. Both names stay empty when no save folder is set, and the PDF step below
                ' is then skipped.
                strTempFileName = strTempForderName & "\" & "予防接種証明書-" & frmMain.txtCreateDay.Text.Replace("/", "") & ".pdf"
            Else
                strTempFileName = ""
        End If
        '
        ' --- XLSファイルを開く ---
        strXLSFile = Get_AppPath() & "\" & "予防接種証明書.xls"
        '
        ' --- レポート用のメンバ設定 ---
        XlsReportCtrl1 = frmMain.XlsReportCtrl1
        ' Every .Cell write below goes into the sheet held by the form's report control. The
        ' addresses are fixed positions in the template 予防接種証明書.xls, so moving a field in the
        ' template means changing its address here as well.
        With XlsReportCtrl1
            '
            ' --- 新しいシートの定義 ---
            .FileName = strXLSFile
            ' The template name has to be set before Start.File opens it, and Page.Begin has to
            ' come before any cell is written. Page.End, further down, closes the page before any
            ' output is made.
            .Start.File()
            .Page.Begin(strTitle, "1")
            '
            '
            ' --- 文字の取得 ---
            strDate = Convert_Date2English_string(frmMain.txtCreateDay.Text, 0)
            '
            .Cell("AA4").Str = strDate
            '
            '
            .Cell("C1").Str = strUserName
            ' These footer cells are written again near the end with the same values. AA62 then
            ' receives the doctor's English and Japanese names in place of the raw combo text set
            ' here, so the later writes are the ones that print.
            .Cell("B62").Str = strUserName2
                .Cell("B63").Str = strUserAddress
                ' The PHONE and FAX labels are fixed English text, so an empty number still prints
                ' its label.
                .Cell("B64").Str = "PHONE: " & strUserTel & " FAX: " & strUserFAX
                .Cell("AA62").Str = frmMain.cmbDoctor.Text
            '
                .Cell("D6").Str = frmMain.txtRomaji.Text & "   " & frmMain.txtName.Text
            ' Only the exact text 男 prints Male. Any other value, including an empty one, prints
            ' Female.
            If frmMain.cmbSex.Text = "男" Then
                .Cell("AI6").Str = "Male"
            Else
                .Cell("AI6").Str = "Female"
            End If
            ' The birth date and the issue date in AA4 go through the same converter with the same
            ' option 0, so both print in one English style.
            strBirthday = Convert_Date2English_string(frmMain.txtBirthday.Text, 0)
            .Cell("X6").Str = strBirthday

            '
                If frmMain.txtDPT1.Text.Length > 0 Then
                    ' Each of the four DPT rows has two tick boxes, one per vaccine kind, but only
                    ' one shared date cell. A plain DPT dose wins when both fields are filled, and
                    ' the DPTIPV dose prints only when the DPT field is empty. For example, with
                    ' txtDPT1 empty and txtDPTIPV1 filled, C11 gets the mark and R10 the date.
                    ' Convert_PrintData puts the two parts of the stored value on separate lines.
                    .Cell("C10").Str = "○"
                    .Cell("R10").Str = Convert_PrintData(frmMain.txtDPT1.Text)
                ElseIf frmMain.txtDPTIPV1.Text.Length > 0 Then
                    .Cell("C11").Str = "○"
                    .Cell("R10").Str = Convert_PrintData(frmMain.txtDPTIPV1.Text)
                End If

                ' Rows 12, 14 and 16 repeat the pattern of row 10 for doses 2, 3 and 4. The tick
                ' goes in the even row for DPT and in the odd row just below it for DPTIPV, while
                ' the date always goes in the even row.
                If frmMain.txtDPT2.Text.Length > 0 Then
                    .Cell("C12").Str = "○"
                    .Cell("R12").Str = Convert_PrintData(frmMain.txtDPT2.Text)
                ElseIf frmMain.txtDPTIPV2.Text.Length > 0 Then
                    .Cell("C13").Str = "○"
                    .Cell("R12").Str = Convert_PrintData(frmMain.txtDPTIPV2.Text)
                End If

                If frmMain.txtDPT3.Text.Length > 0 Then
                    .Cell("C14").Str = "○"
                    .Cell("R14").Str = Convert_PrintData(frmMain.txtDPT3.Text)
                ElseIf frmMain.txtDPTIPV3.Text.Length > 0 Then
                    .Cell("C15").Str = "○"
                    .Cell("R14").Str = Convert_PrintData(frmMain.txtDPTIPV3.Text)
                End If

                If frmMain.txtDPT4.Text.Length > 0 Then
                    .Cell("C16").Str = "○"
                    .Cell("R16").Str = Convert_PrintData(frmMain.txtDPT4.Text)
                ElseIf frmMain.txtDPTIPV4.Text.Length > 0 Then
                    .Cell("C17").Str = "○"
                    .Cell("R16").Str = Convert_PrintData(frmMain.txtDPTIPV4.Text)
                End If

                ' From here the single-row vaccines use Convert_PrintData2, which keeps both parts
                ' on one line with the second in brackets, so a stored "x && y" prints as "x
                ' (y)". Every such field must contain the "&&" separator, or the converter throws
                ' when it reads part 2.
                If frmMain.txtDT.Text.Length > 0 Then
                    .Cell("R18").Str = Convert_PrintData2(frmMain.txtDT.Text)
                End If
                If frmMain.txtTOPV1.Text.Length > 0 Then
                    .Cell("R19").Str = Convert_PrintData2(frmMain.txtTOPV1.Text)
                End If
                If frmMain.txtTOPV2.Text.Length > 0 Then
                    .Cell("R20").Str = Convert_PrintData2(frmMain.txtTOPV2.Text)
                End If
                ' BCG is printed without the converter: the "&&" is simply removed, so "x && y"
                ' prints as "x  y" with two spaces, and a value without "&&" prints unchanged.
                If frmMain.txtBCG.Text.Length > 0 Then
                    .Cell("R21").Str = frmMain.txtBCG.Text.Replace("&&", "")
                End If
                If frmMain.txtMeasles.Text.Length > 0 Then
                    .Cell("R22").Str = Convert_PrintData2(frmMain.txtMeasles.Text)
                End If
                If frmMain.txtRubella.Text.Length > 0 Then
                    .Cell("R23").Str = Convert_PrintData2(frmMain.txtRubella.Text)
                End If
                If frmMain.txtMumps.Text.Length > 0 Then
                    .Cell("R24").Str = Convert_PrintData2(frmMain.txtMumps.Text)
                End If
                If frmMain.txtChickenPOX.Text.Length > 0 Then
                    .Cell("R25").Str = Convert_PrintData2(frmMain.txtChickenPOX.Text)
                End If
                If frmMain.txtJE1.Text.Length > 0 Then
                    .Cell("R26").Str = Convert_PrintData2(frmMain.txtJE1.Text)
                End If
                If frmMain.txtJE2.Text.Length > 0 Then
                    .Cell("R27").Str = Convert_PrintData2(frmMain.txtJE2.Text)
                End If
                If frmMain.txtJE3.Text.Length > 0 Then
                    .Cell("R28").Str = Convert_PrintData2(frmMain.txtJE3.Text)
                End If
                If frmMain.txtJE4.Text.Length > 0 Then
                    .Cell("R29").Str = Convert_PrintData2(frmMain.txtJE4.Text)
                End If

                ' From row 32 the sheet has two doses per row. Odd-numbered doses go in column Q
                ' and the next dose beside them in AC, so Hib doses 1 to 4 fill Q32, AC32, Q33 and
                ' AC33. PC, HB, HA, HPV and the txtDoc fields follow the same pairing on the rows
                ' below.
                If frmMain.txtHib1.Text.Length > 0 Then
                    .Cell("Q32").Str = Convert_PrintData2(frmMain.txtHib1.Text)
                End If
                If frmMain.txtHib2.Text.Length > 0 Then
                    .Cell("AC32").Str = Convert_PrintData2(frmMain.txtHib2.Text)
                End If
                If frmMain.txtHib3.Text.Length > 0 Then
                    .Cell("Q33").Str = Convert_PrintData2(frmMain.txtHib3.Text)
                End If
                If frmMain.txtHib4.Text.Length > 0 Then
                    .Cell("AC33").Str = Convert_PrintData2(frmMain.txtHib4.Text)
                End If

                If frmMain.txtPC1.Text.Length > 0 Then
                    .Cell("Q34").Str = Convert_PrintData2(frmMain.txtPC1.Text)
                End If
                If frmMain.txtPC2.Text.Length > 0 Then
                    .Cell("AC34").Str = Convert_PrintData2(frmMain.txtPC2.Text)
                End If
                If frmMain.txtPC3.Text.Length > 0 Then
                    .Cell("Q35").Str = Convert_PrintData2(frmMain.txtPC3.Text)
                End If
                If frmMain.txtPC4.Text.Length > 0 Then
                    .Cell("AC35").Str = Convert_PrintData2(frmMain.txtPC4.Text)
                End If


                ' HB has three doses, so the third dose takes Q37 and AC37 stays empty. HA, HPV
                ' and the txtDoc fields use the same three-dose layout.
                If frmMain.txtHB1.Text.Length > 0 Then
                    .Cell("Q36").Str = Convert_PrintData2(frmMain.txtHB1.Text)
                End If
                If frmMain.txtHB2.Text.Length > 0 Then
                    .Cell("AC36").Str = Convert_PrintData2(frmMain.txtHB2.Text)
                End If
                If frmMain.txtHB3.Text.Length > 0 Then
                    .Cell("Q37").Str = Convert_PrintData2(frmMain.txtHB3.Text)
                End If

                If frmMain.txtHA1.Text.Length > 0 Then
                    .Cell("Q38").Str = Convert_PrintData2(frmMain.txtHA1.Text)
                End If
                If frmMain.txtHA2.Text.Length > 0 Then
                    .Cell("AC38").Str = Convert_PrintData2(frmMain.txtHA2.Text)
                End If
                If frmMain.txtHA3.Text.Length > 0 Then
                    .Cell("Q39").Str = Convert_PrintData2(frmMain.txtHA3.Text)
                End If

                If frmMain.txtHPV1.Text.Length > 0 Then
                    .Cell("Q40").Str = Convert_PrintData2(frmMain.txtHPV1.Text)
                End If
                If frmMain.txtHPV2.Text.Length > 0 Then
                    .Cell("AC40").Str = Convert_PrintData2(frmMain.txtHPV2.Text)
                End If
                If frmMain.txtHPV3.Text.Length > 0 Then
                    .Cell("Q41").Str = Convert_PrintData2(frmMain.txtHPV3.Text)
                End If

                If frmMain.txtDoc1.Text.Length > 0 Then
                    .Cell("Q42").Str = Convert_PrintData2(frmMain.txtDoc1.Text)
                End If
                If frmMain.txtDoc2.Text.Length > 0 Then
                    .Cell("AC42").Str = Convert_PrintData2(frmMain.txtDoc2.Text)
                End If
                If frmMain.txtDoc3.Text.Length > 0 Then
                    .Cell("Q43").Str = Convert_PrintData2(frmMain.txtDoc3.Text)
                End If


                ' The last three vaccines have one dose each and use only column Q.
                If frmMain.txtTifusu.Text.Length > 0 Then
                    .Cell("Q44").Str = Convert_PrintData2(frmMain.txtTifusu.Text)
                End If
                If frmMain.txtNoen.Text.Length > 0 Then
                    .Cell("Q45").Str = Convert_PrintData2(frmMain.txtNoen.Text)
                End If
                If frmMain.txtZuimaku.Text.Length > 0 Then
                    .Cell("Q46").Str = Convert_PrintData2(frmMain.txtZuimaku.Text)
                End If


                ' Rows 53 to 56 hold a date in column G, split onto two lines by
                ' Convert_PrintData, and free comment text in column R, printed as typed. The date
                ' therefore needs the same "&&" form as the dose fields.
                If frmMain.txtMeasles_Date.Text.Length > 0 Then
                    .Cell("G53").Str = Convert_PrintData(frmMain.txtMeasles_Date.Text)
                End If
                If frmMain.txtMeasles_Comment.Text.Length > 0 Then
                    .Cell("R53").Str = frmMain.txtMeasles_Comment.Text
                End If

                If frmMain.txtMumps_Date.Text.Length > 0 Then
                    .Cell("G54").Str = Convert_PrintData(frmMain.txtMumps_Date.Text)
                End If
                If frmMain.txtMumps_Comment.Text.Length > 0 Then
                    .Cell("R54").Str = frmMain.txtMumps_Comment.Text
                End If

                If frmMain.txtRubella_Date.Text.Length > 0 Then
                    .Cell("G55").Str = Convert_PrintData(frmMain.txtRubella_Date.Text)
            End If
            If frmMain.txtRubella_Comment.Text.Length > 0 Then
                .Cell("R55").Str = frmMain.txtRubella_Comment.Text
            End If

            If frmMain.txtChickenPOX_Date.Text.Length > 0 Then
                .Cell("G56").Str = Convert_PrintData(frmMain.txtChickenPOX_Date.Text)
            End If
            If frmMain.txtChickenPOX_Comment.Text.Length > 0 Then
                .Cell("R56").Str = frmMain.txtChickenPOX_Comment.Text
            End If

                ' Only the second Tuhan field is written to the sheet. txtTuhan is saved and
                ' loaded by the other routines but not printed here.
                If frmMain.txtTuhan2.Text.Length > 0 Then
                    .Cell("G57").Str = Convert_PrintData2(frmMain.txtTuhan2.Text)
                End If


            '
            .Cell("B62").Str = strUserName2
            .Cell("B63").Str = strUserAddress
            .Cell("B64").Str = "PHONE: " & strUserTel & " FAX: " & strUserFAX
            '
            strWCode = frmMain.cmbDoctor.Text.Substring(0, 2)
            ' The combo text must begin with a two-digit slot number from 00 to 20, as the
            ' Show_Data routines write it. A shorter text makes Substring throw, and a number
            ' above 20 falls outside the doctor arrays. For "03" followed by a name, intWID is 3.
            intWID = Integer.Parse(strWCode)
            ' AA62 gets the English name, a space and the Japanese name. For slot 0 these are the
            ' names that a loaded record brought with it.
            strDoctor = strDoctorName_English(intWID) & " " & strDoctorName(intWID)
            .Cell("AA62").Str = strDoctor
            .Cell("AA64").Str = strDoctor_Email(intWID)
            '
            .Page.Attr.Center = VBReport.XlsReportCtrl.xlPageCenter.xlBoth
            ' Page.End closes the page opened by Page.Begin, and it has to come before either
            ' output call below.
            .Page.End()
            .Option.ViewCaption = strTitle
            .Option.ViewWindowState = FormWindowState.Maximized
            .Option.ViewZoom = VBReport.XlsReportCtrl.xlViewZoom.xlFit
            ' --- 印刷・プレビューの実行 ---
            If frmMain.chkPreview.Checked = True Then
                ' Preview neither prints nor saves a PDF. Only the print branch leaves a copy in
                ' the save folder.
                .Out.PreView()
            Else
                ' The printer named by the PrinterName key, as read by Get_Sys, is selected before
                ' DoPrint sends the page.
                blnWResult = .Option.SetPrinter(False, strPrinterName)
                Call .Out.DoPrint(strTitle)
                '
                If strSaveForderName.Length > 0 Then
                    ' Create_Forder is given the whole three-level path before the stream opens,
                    ' because FileMode.Create makes the file but not the folders above it.
                    intWResult = Create_Forder(strTempForderName)
                    ' The stream is opened after the printout has been sent, so a failure here can
                    ' leave a printed certificate without a saved copy. An earlier copy of the same
                    ' day is overwritten whole, and the stream is closed even if the export fails.
                    Using stream1 As New IO.FileStream(strTempFileName, IO.FileMode.Create)
                        .Out.PDF(stream1)
                    End Using
                End If
            End If
        End With
        '
        '
        End Function
    '
    ' --- システム設定情報の取得 ---
    Public Function Get_Sys() As Integer
        '
        Dim Result As Integer
        ' Reads the seven Option keys from Vaccination.ini in the program folder into the module
        ' fields. One StringBuilder with a capacity of 256 is reused for every key, and each call
        ' overwrites its contents, so each field receives only its own value. A missing key or a
        ' missing file gives the empty default. The return value is never assigned, so the
        ' function returns 0.
        Dim strFileName As String
        Dim strBuffer As New StringBuilder
        '
        Cursor.Current = Cursors.WaitCursor
        '
        ' --- バッファーの確保 ---
        strBuffer.Capacity = 256
        '
        ' --- データの取得 ---
        strFileName = Get_AppPath() & "\Vaccination.ini"
        ' GetPrivateProfileString copies at most the buffer size, terminator included, so a value
        ' longer than 255 characters is cut short.
        Result = GetPrivateProfileString("Option", "UserName", "", strBuffer, strBuffer.Capacity, strFileName)
        strUserName = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "UserName2", "", strBuffer, strBuffer.Capacity, strFileName)
        strUserName2 = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "UserAddress", "", strBuffer, strBuffer.Capacity, strFileName)
        strUserAddress = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "UserTel", "", strBuffer, strBuffer.Capacity, strFileName)
        strUserTel = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "UserFax", "", strBuffer, strBuffer.Capacity, strFileName)
        strUserFAX = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "PrinterName", "", strBuffer, strBuffer.Capacity, strFileName)
        strPrinterName = strBuffer.ToString
        '
        Result = GetPrivateProfileString("Option", "SaveForderName", "", strBuffer, strBuffer.Capacity, strFileName)
        strSaveForderName = strBuffer.ToString
        '
        Cursor.Current = Cursors.Default
        '
        End Function
    '
    ' --- システム設定の変更 ---
    Public Function Put_Sys() As Integer
        '
        Dim Result As Integer
        ' Writes the seven module fields back under the same section and keys that Get_Sys reads,
        ' so a Put_Sys followed by a Get_Sys restores the same values, within Get_Sys's
        ' 255-character limit. The write results are only stored, and the function returns 0.
        Dim strFileName As String
        '
        Cursor.Current = Cursors.WaitCursor
        '
        ' --- データの設定 ---
        strFileName = Get_AppPath() & "\Vaccination.ini"
        Result = WritePrivateProfileString("Option", "UserName", strUserName, strFileName)
        Result = WritePrivateProfileString("Option", "UserName2", strUserName2, strFileName)
        Result = WritePrivateProfileString("Option", "UserAddress", strUserAddress, strFileName)
        Result = WritePrivateProfileString("Option", "UserTel", strUserTel, strFileName)
        Result = WritePrivateProfileString("Option", "UserFax", strUserFAX, strFileName)
        Result = WritePrivateProfileString("Option", "PrinterName", strPrinterName, strFileName)
        Result = WritePrivateProfileString("Option", "SaveForderName", strSaveForderName, strFileName)
        '
        Cursor.Current = Cursors.Default
        '
        ' --- 処理の終了 ---
    End Function
    '
    Public Function Save_Data() As Integer
        '
        ' --- データの保存 ---
        '
        ' --- 変数の定義 ---
        Dim strBirthday As String
        ' Turns the form into one INSERT and hands it to the back end chosen by intDBType, which
        ' deletes the patient's old row first. Column names go into strSQL1 and quoted values into
        ' strSQL2 in the same order, and only non-empty fields add a pair, so the two lists keep
        ' the same length. Because the whole row is replaced, clearing a field on the form and
        ' saving removes that value from the database.
        Dim strSQL As String
        Dim intWResult As Integer
        Dim intWCode As Integer
        Dim strWDoctor As String
        '
        Dim strSQL1 As String = ""
        Dim strSQL2 As String = ""
        '
        Dim strKey As String
        '
        ' --- 初期設定 ---
        strSQL1 = ""
        strSQL2 = ""
        strKey = ""
        '
        With frmMain
            '
            ' --- 医師名テキストを取得する ---
            strWDoctor = .cmbDoctor.Text.Substring(0, 2)
            ' The slot number in the first two characters of the combo selects the doctor. A text
            ' shorter than two characters, or one that does not start with digits, throws here.
            intWCode = Integer.Parse(strWDoctor)
            ' The doctor is stored as the English name, " && ", then the Japanese name. The
            ' Show_Data routines split this on "&" and take part 2, so a stored "A && B" gives
            ' back B. The separator must stay exactly this form for the record to load again.
            strWDoctor = strDoctorName_English(intWCode) & " && " & strDoctorName(intWCode)
            '
            strBirthday = Convert_Date_YYYYMMDD(.txtBirthday.Text, "")
            '
            strKey = .txtCode.Text
            '
            ' --- SQL文の設定 ---
            strSQL1 = "INSERT INTO 予防接種データ (患者番号,フリガナ,氏名,性別,生年月日,発行日,医師,氏名ローマ字"
            ' The eight fixed columns are written every time, even when their text is empty. Each
            ' value passes through Convert_SQLText, which doubles single quotes, so text such as
            ' it's becomes it''s inside its quotes.
            strSQL2 = " Values ('" & Convert_SQLText(strKey) & "','" _
                          & Convert_SQLText(.txtFurigana.Text) & "','" _
                          & Convert_SQLText(.txtName.Text) & "','" _
                          & Convert_SQLText(.cmbSex.Text) & "','" _
                          & Convert_SQLText(strBirthday) & "','" _
                          & Convert_SQLText(.txtCreateDay.Text) & "','" _
                          & Convert_SQLText(strWDoctor) & "','" _
                          & Convert_SQLText(.txtRomaji.Text) & "'"

            ' From here each field adds its column only when it is filled, so an empty field is
            ' left out and the new row takes that column's default. For example, with only DPT1
            ' and DPT3 filled, strSQL1 ends with ",[DPT1],[DPT3]" and strSQL2 ends with the two
            ' quoted values in the same order.
            If .txtDPT1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPT1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPT1.Text) & "'"
            End If
            If .txtDPT2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPT2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPT2.Text) & "'"
            End If
            If .txtDPT3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPT3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPT3.Text) & "'"
            End If
            If .txtDPT4.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPT4]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPT4.Text) & "'"
            End If

            If .txtDPTIPV1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPTIPV1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPTIPV1.Text) & "'"
            End If
            If .txtDPTIPV2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPTIPV2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPTIPV2.Text) & "'"
            End If
            If .txtDPTIPV3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPTIPV3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPTIPV3.Text) & "'"
            End If
            If .txtDPTIPV4.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[DPTIPV4]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDPTIPV4.Text) & "'"
            End If


                If .txtDT.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[DT]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDT.Text) & "'"
                End If
                If .txtTOPV1.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[TOPV1]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtTOPV1.Text) & "'"
                End If
                If .txtTOPV2.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[TOPV2]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtTOPV2.Text) & "'"
                End If

                If .txtBCG.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[BCG]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtBCG.Text) & "'"
                End If
                ' BCG_Comment is saved and loaded, but Print_Sheet does not print it; the BCG cell
                ' uses txtBCG only.
                If .txtBCGComment.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[BCG_Comment]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtBCGComment.Text) & "'"
                End If

                If .txtMeasles.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Measles]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMeasles.Text) & "'"
                End If
                If .txtRubella.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Rubella]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtRubella.Text) & "'"
                End If
                If .txtMumps.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Mumps]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMumps.Text) & "'"
                End If

                If .txtHB1.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HB1]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHB1.Text) & "'"
                End If
                If .txtHB2.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HB2]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHB2.Text) & "'"
                End If
                If .txtHB3.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HB3]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHB3.Text) & "'"
                End If

                If .txtChickenPOX.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[ChickenPOX]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtChickenPOX.Text) & "'"
                End If

                If .txtHib1.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HIB1]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHib1.Text) & "'"
                End If
                If .txtHib2.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HIB2]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHib2.Text) & "'"
                End If
                If .txtHib3.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HIB3]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHib3.Text) & "'"
                End If
                If .txtHib4.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[HIB4]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHib4.Text) & "'"
                End If


                ' Each date-and-comment pair is stored as two separate columns, which the
                ' Show_Data routines read back into the matching two controls.
                If .txtMeasles_Date.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Measles_Date]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMeasles_Date.Text) & "'"
                End If
                If .txtMeasles_Comment.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Measles_Comment]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMeasles_Comment.Text) & "'"
                End If

                If .txtRubella_Date.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Rubella_Date]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtRubella_Date.Text) & "'"
                End If
            If .txtRubella_Comment.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[Rubella_Comment]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtRubella_Comment.Text) & "'"
            End If

                If .txtMumps_Date.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[Mumps_Date]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMumps_Date.Text) & "'"
                End If
            If .txtMumps_Comment.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[Mumps_Comment]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtMumps_Comment.Text) & "'"
            End If

                If .txtChickenPOX_Date.Text.Length > 0 Then
                    strSQL1 = strSQL1 & ",[ChickenPOX_Date]"
                    strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtChickenPOX_Date.Text) & "'"
                End If
            If .txtChickenPOX_Comment.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[ChickenPOX_Comment]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtChickenPOX_Comment.Text) & "'"
            End If

            If .txtPC1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[PC1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtPC1.Text) & "'"
            End If
            If .txtPC2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[PC2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtPC2.Text) & "'"
            End If
            If .txtPC3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[PC3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtPC3.Text) & "'"
            End If
            If .txtPC4.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[PC4]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtPC4.Text) & "'"
            End If

            ' The Japanese column names here and below are bracketed like the others, and both
            ' Show_Data routines read them back by the same names. A renamed column has to be
            ' changed in all three routines.
            If .txtJE1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[日本脳炎1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtJE1.Text) & "'"
            End If
            If .txtJE2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[日本脳炎2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtJE2.Text) & "'"
            End If
            If .txtJE3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[日本脳炎3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtJE3.Text) & "'"
            End If
            If .txtJE4.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[日本脳炎4]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtJE4.Text) & "'"
            End If

            If .txtHA1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HepA1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHA1.Text) & "'"
            End If
            If .txtHA2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HepA2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHA2.Text) & "'"
            End If
            If .txtHA3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HepA3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHA3.Text) & "'"
            End If
            If .txtHPV1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HPV1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHPV1.Text) & "'"
            End If
            If .txtHPV2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HPV2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHPV2.Text) & "'"
            End If
            If .txtHPV3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[HPV3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtHPV3.Text) & "'"
            End If

            If .txtDoc1.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[狂犬病1]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDoc1.Text) & "'"
            End If
            If .txtDoc2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[狂犬病2]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDoc2.Text) & "'"
            End If
            If .txtDoc3.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[狂犬病3]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtDoc3.Text) & "'"
            End If

            If .txtTifusu.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[腸チフス]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtTifusu.Text) & "'"
            End If
            If .txtNoen.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[ダニ媒介性脳炎]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtNoen.Text) & "'"
            End If
            If .txtZuimaku.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[髄膜炎菌]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtZuimaku.Text) & "'"
            End If

            ' The Tuhan date and result are stored in two separate columns.
            If .txtTuhan.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[ツ反日付]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtTuhan.Text) & "'"
            End If
            If .txtTuhan2.Text.Length > 0 Then
                strSQL1 = strSQL1 & ",[ツ反結果]"
                strSQL2 = strSQL2 & ",'" & Convert_SQLText(.txtTuhan2.Text) & "'"
            End If

        End With
        '
        ' --- 既存レコードのチェック ---
        If intDBType = 1 Then
            ' Both back ends receive the same text; the closing brackets are added only here,
            ' after all the optional pairs. intDBType 1 selects SQL Server and any other value
            ' selects SQL Server Compact. The back end's result is not passed on, and Save_Data
            ' returns 0 whenever it finishes.
            strSQL = strSQL1 & ")" & strSQL2 & ")"
            intWResult = Save_Data_SQL(strSQL, strKey)
        Else
            strSQL = strSQL1 & ")" & strSQL2 & ")"
            intWResult = Save_Data_Compact(strSQL, strKey)
        End If
        '
        Return 0
        '
    End Function

    ''' <summary>
    ''' Replaces the patient's row in the compact database: the delete by patient number and the new
    ''' INSERT run under one transaction. The delete's result is overwritten before anything checks
    ''' it, so the insert's result alone decides whether to commit. The function's result is never
    ''' assigned, so it returns 0.
    ''' </summary>
    Public Function Save_Data_Compact(ByVal strWData As String, ByVal strWCode As String) As Integer
        '
        ' --- データの保存 ---
        '
        ' --- 変数の定義 ---
        Dim intWResult As Integer

        Dim strSQL As String

        '
        ' --- SQL文の設定 ---
        intWResult = DB_Open_Compact()
        ' The delete and the insert run in one transaction: without the commit, the close rolls
        ' the delete back and the old record stays.
        If intWResult = 0 Then SqlCeCmd.Transaction = SqlCeConn.BeginTransaction()
        '
        strSQL = "DELETE FROM 予防接種データ WHERE 患者番号='" & Convert_SQLText(strWCode) & "'"
        ' The patient number goes through Convert_SQLText here just as it does inside the INSERT,
        ' so both statements use the same key text.
        intWResult = Execute_Query_Compact(strSQL, 0)
        '
        intWResult = Execute_Query_Compact(strWData, 0)
        If intWResult = 0 Then SqlCeCmd.Transaction.Commit()
        intWResult = DB_Close_Compact()
        '
    End Function

    ''' <summary>
    ''' Performs the same delete-then-insert replacement as Save_Data_Compact, but on the SQL Server
    ''' connection and command. Only the insert's result decides the commit, and the function
    ''' returns 0.
    ''' </summary>
    Public Function Save_Data_SQL(ByVal strWData As String, ByVal strWCode As String) As Integer
        '
        ' --- データの保存 ---
        '
        ' --- 変数の定義 ---
        Dim intWResult As Integer

        Dim strSQL As String

        '
        ' --- SQL文の設定 ---
        intWResult = DB_Open_SQL()
        ' As in Save_Data_Compact, the close rolls the delete back unless the insert committed.
        If intWResult = 0 Then sqlCmd.Transaction = sqlConn.BeginTransaction()
        '
        strSQL = "DELETE FROM 予防接種データ WHERE 患者番号='" & Convert_SQLText(strWCode) & "'"
        intWResult = Execute_Query(strSQL, 0)
        intWResult = Execute_Query(strWData, 0)
        If intWResult = 0 Then sqlCmd.Transaction.Commit()
        intWResult = DB_Close_SQL()
        '
    End Function

    ''' <summary>
    ''' Fills the doctor arrays from the SQL Server table 医師, skipping rows whose name is null. Rows
    ''' go to slots 1, 2, 3 and on in the order the reader returns them, and both the combo's
    ''' two-digit prefix and Get_DoctorNumber rely on these slot numbers. It returns 0 when it
    ''' finishes, even if the connection could not be opened, and -1 only when an exception was
    ''' caught.
    ''' </summary>
    Public Function Set_DoctorData() As Integer
        '
        '------------------------------------------------------------------------
        '
        Dim intResult As Integer
        Dim intWCount As Integer
        Dim strSQL As String

        ' --- 変数の定義 ---
        '
        Set_DoctorData = 0
        intWCount = 0

        ' --- SQL文の設定 ---
        strSQL = "SELECT * FROM 医師 WHERE NOT 医師名 IS NULL"

        Try

            Cursor.Current = Cursors.WaitCursor
            '
            For intWCount = 0 To 20
                ' All 21 slots are cleared first, so slot 0 and any slot past the last row end up
                ' empty instead of keeping names from an earlier load.
                strDoctorName(intWCount) = ""
                strDoctorName_English(intWCount) = ""
                strDoctor_Email(intWCount) = ""
            Next
            intWCount = 0

            ' --- データベースに接続、及び関係情報の取得 ---
            intResult = DB_Open_SQL()
            If intResult = 0 Then
                ' Mode 1 leaves the rows in the shared sqlDataRdr, which is read below.
                intResult = Execute_Query(strSQL, 1)
                ' --- データの設定 ---
                If sqlDataRdr IsNot Nothing AndAlso sqlDataRdr.HasRows Then
                    intWCount = 0
                    Do While sqlDataRdr.Read()
                        ' The count rises before the write, so the first row lands in slot 1. A
                        ' 21st row would index past the arrays' upper bound of 20, throw, and end
                        ' in the Catch with -1, leaving slots 1 to 20 filled.
                        intWCount += 1
                        ' A blank or whitespace field leaves its slot empty but still uses up the
                        ' slot number, so the numbering follows the row order rather than the
                        ' number of complete rows.
                        If sqlDataRdr("医師名").ToString.Trim.Length > 0 Then
                            strDoctorName(intWCount) = sqlDataRdr("医師名").ToString.Trim
                        End If
                        If sqlDataRdr("医師名英").ToString.Trim.Length > 0 Then
                            strDoctorName_English(intWCount) = sqlDataRdr("医師名英").ToString.Trim
                        End If
                        If sqlDataRdr("EMAIL").ToString.Trim.Length > 0 Then
                            strDoctor_Email(intWCount) = sqlDataRdr("EMAIL").ToString.Trim
                        End If
                        ' DoEvents lets the form handle its messages between rows during a long
                        ' read.
                        Application.DoEvents()
                    Loop
                    sqlDataRdr.Close()
                End If
                intResult = DB_Close_SQL()
            End If
        Catch ex As Exception
            ' The Catch also calls DB_Close_SQL. Any arrays already filled before the failure keep
            ' their values.
            intResult = DB_Close_SQL()
            Return -1
        End Try
        '
    End Function
    '
    ' --- 関係情報の取得 ---
    Public Function Set_DoctorData_Compact() As Integer
        '
        '------------------------------------------------------------------------
        '
        Dim intResult As Integer
        ' Performs the same load as Set_DoctorData, but reads the compact database's 医師 table
        ' through the shared SqlCeResultSet. The slot numbering, the clearing of all 21 slots and
        ' the -1 for a 21st row work the same way.
        Dim intWCount As Integer
        Dim strSQL As String

        ' --- 変数の定義 ---
        '
        Set_DoctorData_Compact = 0
        intWCount = 0

        ' --- SQL文の設定 ---
        strSQL = "SELECT * FROM 医師 WHERE NOT 医師名 IS NULL"

        Try

            Cursor.Current = Cursors.WaitCursor
            '
            For intWCount = 0 To 20
                strDoctorName(intWCount) = ""
                strDoctorName_English(intWCount) = ""
                strDoctor_Email(intWCount) = ""
            Next
            intWCount = 0

            ' --- データベースに接続、及び関係情報の取得 ---
            intResult = DB_Open_Compact()
            If intResult = 0 Then
                ' Mode 1 leaves the rows in the shared SqlCeResultSet, which is read below.
                intResult = Execute_Query_Compact(strSQL, 1)
                ' --- データの設定 ---
                If SqlCeResultSet IsNot Nothing AndAlso SqlCeResultSet.HasRows Then
                    intWCount = 0
                    Do While SqlCeResultSet.Read()
                        intWCount += 1
                        If SqlCeResultSet("医師名").ToString.Trim.Length > 0 Then
                            strDoctorName(intWCount) = SqlCeResultSet("医師名").ToString.Trim
                        End If
                        If SqlCeResultSet("医師名英").ToString.Trim.Length > 0 Then
                            strDoctorName_English(intWCount) = SqlCeResultSet("医師名英").ToString.Trim
                    End If
                    If SqlCeResultSet("EMAIL").ToString.Trim.Length > 0 Then
                        strDoctor_Email(intWCount) = SqlCeResultSet("EMAIL").ToString.Trim
                    End If
                        Application.DoEvents()
                    Loop
                    SqlCeResultSet.Close()
                End If
                intResult = DB_Close_Compact()
            End If
        Catch ex As Exception
            intResult = DB_Close_Compact()
            ' As in Set_DoctorData, -1 means an exception was caught, and a failed open still
            ' returns 0.
            Return -1
        End Try
        '
    End Function
    '
    Public Function Set_MasterData_Compact() As Integer
        '
        ' --- マスターデータの取得 ---
        '
        ' --- 変数の定義 ---
        Dim intResult As Integer
        ' Loads the translation lists from the separate VaccinationMaster.sdf file in the program
        ' folder. Each row with non-empty Japanese text is routed by its 分類 code: 1 goes to the
        ' Time lists, 2 to BCG, 3 to Other and 5 to Mantoux, and any other code is skipped. It
        ' returns 0, or -1 after an exception.
        Dim intWCount As Integer
        Dim strSQL As String
        Dim strConnectionStringCE_Old As String = ""
        Dim intWData As Integer = 0
        '
        ' --- 変数の定義 ---
        Set_MasterData_Compact = 0
        intWCount = 0
        '
        ' --- SQL文の設定 ---
        strSQL = "SELECT * FROM 変換マスタ"
        '
        Try
            '
            Cursor.Current = Cursors.WaitCursor
            '
            strConnectionStringCE_Old = strConnectionStringCE
            ' The shared compact connection string points at the master file only for this load.
            ' It is put back after the Try block, a step that runs whether or not an exception was
            ' caught, so later compact calls use the original value again.
            strConnectionStringCE = " Data Source = " & Get_AppPath() & "\VaccinationMaster.sdf; Password =<DB_PASSWORD>;"
            '
            ' --- 変数の初期化 ---
            For intWCount = 0 To 100
                ' All 101 slots of the eight arrays and the four counts are reset, so a second
                ' load replaces the first instead of appending to it.
                strCommentTime(intWCount) = ""
                strCommentTime_English(intWCount) = ""
                strCommentBCG(intWCount) = ""
                strCommentBCG_English(intWCount) = ""
                strCommentOther(intWCount) = ""
                strCommentOther_English(intWCount) = ""
                strMantoux(intWCount) = ""
                strMantoux_English(intWCount) = ""
            Next
            intCommentTimeCount = 0
            intCommentBCGCount = 0
            intCommentOtherCount = 0
            intMantouxCount = 0
            '
            ' --- データベースに接続、及び関係情報の取得 ---
            intResult = DB_Open_Compact()
            If intResult = 0 Then
                intResult = Execute_Query_Compact(strSQL, 1)
                ' --- データの設定 ---
                If SqlCeResultSet IsNot Nothing AndAlso SqlCeResultSet.HasRows Then
                    intWCount = 0
                    Do While SqlCeResultSet.Read()
                        ' A row whose Japanese text is blank is skipped before its code is read,
                        ' so it is neither counted nor able to fail the CInt below.
                        If SqlCeResultSet("日本文").ToString.Trim.Length > 0 Then
                            ' CInt throws on a null or non-numeric code, which ends the whole load
                            ' in the Catch with -1. Rows read before that one stay in the arrays.
                            intWData = CInt(SqlCeResultSet("分類"))
                            Debug.Print(CStr(intWData))
                            If intWData = 1 Then
                                ' Incrementing before the write keeps slot 0 empty and leaves each
                                ' count equal to its last filled slot. A 101st row of one category
                                ' would index past 100 and end in the Catch.
                                intCommentTimeCount += 1
                                strCommentTime(intCommentTimeCount) = SqlCeResultSet("日本文").ToString.Trim
                                ' The English text is taken even when it is empty, so a row with
                                ' only Japanese text gives a Japanese entry with an empty English
                                ' partner.
                                strCommentTime_English(intCommentTimeCount) = SqlCeResultSet("英文").ToString.Trim
                            ElseIf intWData = 2 Then
                                intCommentBCGCount += 1
                                strCommentBCG(intCommentBCGCount) = SqlCeResultSet("日本文").ToString.Trim
                                strCommentBCG_English(intCommentBCGCount) = SqlCeResultSet("英文").ToString.Trim
                            ElseIf intWData = 3 Then
                                intCommentOtherCount += 1
                                strCommentOther(intCommentOtherCount) = SqlCeResultSet("日本文").ToString.Trim
                                strCommentOther_English(intCommentOtherCount) = SqlCeResultSet("英文").ToString.Trim
                            ElseIf intWData = 5 Then
                                intMantouxCount += 1
                                strMantoux(intMantouxCount) = SqlCeResultSet("日本文").ToString.Trim
                                strMantoux_English(intMantouxCount) = SqlCeResultSet("英文").ToString.Trim
                            End If
                        End If

                        Application.DoEvents()
                    Loop
                    SqlCeResultSet.Close()
                End If
                intResult = DB_Close_Compact()
            End If
        Catch ex As Exception
            intResult = DB_Close_Compact()
            Set_MasterData_Compact = -1
        End Try
            strConnectionStringCE = strConnectionStringCE_Old
        '
        End Function
    '
    ' --- 指定コードのデータの取得 ---
    Public Function Show_Data_Compact(ByVal strWData As String) As Integer
        '
        ' --- 変数の定義 ---
        '
        Dim intResult As Integer
        ' Runs the caller's query on the compact database and copies the first row into frmMain,
        ' column by column. A column that is empty after trimming leaves its control as it was, so
        ' values from a patient shown earlier remain unless the form was cleared first. It returns
        ' 0 when a row was found, and -1 when there was none or an exception was caught.
        Dim strDoctor As String
        Dim strDoctor2() As String
        '
        Try
            '
            ' --- データベースに接続、及び関係情報の取得 ---
            intResult = DB_Open_Compact()
            intResult = Execute_Query_Compact(strWData, 1)
            ' --- データの設定 ---
            If SqlCeResultSet IsNot Nothing AndAlso SqlCeResultSet.HasRows Then
                With frmMain
                    Do While SqlCeResultSet.Read()
                        ' Column names must match those written by Save_Data. A missing column
                        ' makes the indexer throw, and the load returns -1 with the controls
                        ' before it already filled.
                        If SqlCeResultSet("患者番号").ToString.Trim.Length > 0 Then
                            .txtCode.Text = SqlCeResultSet("患者番号").ToString.Trim
                        End If
                        If SqlCeResultSet("フリガナ").ToString.Trim.Length > 0 Then
                            .txtFurigana.Text = SqlCeResultSet("フリガナ").ToString.Trim
                        End If
                        If SqlCeResultSet("氏名").ToString.Trim.Length > 0 Then
                            .txtName.Text = SqlCeResultSet("氏名").ToString.Trim
                        End If
                        If SqlCeResultSet("氏名ローマ字").ToString.Trim.Length > 0 Then
                            .txtRomaji.Text = SqlCeResultSet("氏名ローマ字").ToString.Trim
                        End If
                        If SqlCeResultSet("性別").ToString.Trim.Length > 0 Then
                            .cmbSex.Text = SqlCeResultSet("性別").ToString.Trim
                        End If
                        If SqlCeResultSet("生年月日").ToString.Trim.Length > 0 Then
                            ' The stored birth date is converted with CDate and shown through
                            ' Convert_Date_Wareki with option 3. A value that CDate cannot read
                            ' throws and ends the load with -1.
                            .txtBirthday.Text = Convert_Date_Wareki(CDate(SqlCeResultSet("生年月日")), 3)
                        End If
                        If SqlCeResultSet("発行日").ToString.Trim.Length > 0 Then
                            .txtCreateDay.Text = SqlCeResultSet("発行日").ToString.Trim
                        End If
                        If SqlCeResultSet("医師").ToString.Trim.Length > 0 Then
                            strDoctor = SqlCeResultSet("医師").ToString
                            ' Save_Data stores "English && Japanese", and splitting that on "&"
                            ' gives three parts with an empty middle one: "A && B" gives "A ", ""
                            ' and " B". Part 2 is the Japanese name used to find the slot, and
                            ' part 0 is the English name. A stored value with fewer than two "&"
                            ' characters throws here.
                            strDoctor2 = strDoctor.Split("&"c)
                            strDoctor = strDoctor2(2).Trim
                            intResult = Get_DoctorNumber(strDoctor)
                            ' The combo text is a two-digit slot number followed by the name,
                            ' because Print_Sheet and Save_Data read the slot back from the first
                            ' two characters. When the name is not in the table, Get_DoctorNumber
                            ' gives 0, so the text becomes "00" plus the name and refers to slot
                            ' 0, which the doctor loaders leave empty; the record's names are put
                            ' there, so printing and saving it again keep them.
                            If intResult = 0 Then strDoctorName(0) = strDoctor : strDoctorName_English(0) = strDoctor2(0).Trim
                            .cmbDoctor.Text = intResult.ToString("00") & strDoctor
                        End If
                        If SqlCeResultSet("DPT1").ToString.Trim.Length > 0 Then
                            .txtDPT1.Text = SqlCeResultSet("DPT1").ToString.Trim
                        End If
                        If SqlCeResultSet("DPT2").ToString.Trim.Length > 0 Then
                            .txtDPT2.Text = SqlCeResultSet("DPT2").ToString.Trim
                        End If
                        If SqlCeResultSet("DPT3").ToString.Trim.Length > 0 Then
                            .txtDPT3.Text = SqlCeResultSet("DPT3").ToString.Trim
                        End If
                        If SqlCeResultSet("DPT4").ToString.Trim.Length > 0 Then
                            .txtDPT4.Text = SqlCeResultSet("DPT4").ToString.Trim
                        End If

                        If SqlCeResultSet("DPTIPV1").ToString.Trim.Length > 0 Then
                            .txtDPTIPV1.Text = SqlCeResultSet("DPTIPV1").ToString.Trim
                        End If
                        If SqlCeResultSet("DPTIPV2").ToString.Trim.Length > 0 Then
                            .txtDPTIPV2.Text = SqlCeResultSet("DPTIPV2").ToString.Trim
                        End If
                        If SqlCeResultSet("DPTIPV3").ToString.Trim.Length > 0 Then
                            .txtDPTIPV3.Text = SqlCeResultSet("DPTIPV3").ToString.Trim
                        End If
                        If SqlCeResultSet("DPTIPV4").ToString.Trim.Length > 0 Then
                            .txtDPTIPV4.Text = SqlCeResultSet("DPTIPV4").ToString.Trim
                        End If


                        If SqlCeResultSet("DT").ToString.Trim.Length > 0 Then
                            .txtDT.Text = SqlCeResultSet("DT").ToString.Trim
                        End If
                        If SqlCeResultSet("TOPV1").ToString.Trim.Length > 0 Then
                            .txtTOPV1.Text = SqlCeResultSet("TOPV1").ToString.Trim
                        End If
                        If SqlCeResultSet("TOPV2").ToString.Trim.Length > 0 Then
                            .txtTOPV2.Text = SqlCeResultSet("TOPV2").ToString.Trim
                        End If

                        If SqlCeResultSet("BCG").ToString.Trim.Length > 0 Then
                            .txtBCG.Text = SqlCeResultSet("BCG").ToString.Trim
                        End If
                        If SqlCeResultSet("BCG_Comment").ToString.Trim.Length > 0 Then
                            .txtBCGComment.Text = SqlCeResultSet("BCG_Comment").ToString.Trim
                        End If

                        If SqlCeResultSet("Measles").ToString.Trim.Length > 0 Then
                            .txtMeasles.Text = SqlCeResultSet("Measles").ToString.Trim
                        End If
                        If SqlCeResultSet("Rubella").ToString.Trim.Length > 0 Then
                            .txtRubella.Text = SqlCeResultSet("Rubella").ToString.Trim
                        End If
                        If SqlCeResultSet("Mumps").ToString.Trim.Length > 0 Then
                            .txtMumps.Text = SqlCeResultSet("Mumps").ToString.Trim
                        End If

                        If SqlCeResultSet("HB1").ToString.Trim.Length > 0 Then
                            .txtHB1.Text = SqlCeResultSet("HB1").ToString.Trim
                        End If
                        If SqlCeResultSet("HB2").ToString.Trim.Length > 0 Then
                            .txtHB2.Text = SqlCeResultSet("HB2").ToString.Trim
                        End If
                        If SqlCeResultSet("HB3").ToString.Trim.Length > 0 Then
                            .txtHB3.Text = SqlCeResultSet("HB3").ToString.Trim
                        End If

                        If SqlCeResultSet("ChickenPOX").ToString.Trim.Length > 0 Then
                            .txtChickenPOX.Text = SqlCeResultSet("ChickenPOX").ToString.Trim
                        End If

                        If SqlCeResultSet("HiB1").ToString.Trim.Length > 0 Then
                            .txtHib1.Text = SqlCeResultSet("HiB1").ToString.Trim
                        End If
                        If SqlCeResultSet("HiB2").ToString.Trim.Length > 0 Then
                            .txtHib2.Text = SqlCeResultSet("HiB2").ToString.Trim
                        End If
                        If SqlCeResultSet("HiB3").ToString.Trim.Length > 0 Then
                            .txtHib3.Text = SqlCeResultSet("HiB3").ToString.Trim
                        End If
                        If SqlCeResultSet("HiB4").ToString.Trim.Length > 0 Then
                            .txtHib4.Text = SqlCeResultSet("HiB4").ToString.Trim
                        End If

                        If SqlCeResultSet("Measles_Date").ToString.Trim.Length > 0 Then
                            .txtMeasles_Date.Text = SqlCeResultSet("Measles_Date").ToString.Trim
                        End If
                        If SqlCeResultSet("Measles_Comment").ToString.Trim.Length > 0 Then
                            .txtMeasles_Comment.Text = SqlCeResultSet("Measles_Comment").ToString.Trim
                        End If

                        If SqlCeResultSet("Rubella_Date").ToString.Trim.Length > 0 Then
                            .txtRubella_Date.Text = SqlCeResultSet("Rubella_Date").ToString.Trim
                        End If
                        If SqlCeResultSet("Rubella_Comment").ToString.Trim.Length > 0 Then
                            .txtRubella_Comment.Text = SqlCeResultSet("Rubella_Comment").ToString.Trim
                        End If

                        If SqlCeResultSet("Mumps_Date").ToString.Trim.Length > 0 Then
                            .txtMumps_Date.Text = SqlCeResultSet("Mumps_Date").ToString.Trim
                        End If
                        If SqlCeResultSet("Mumps_Comment").ToString.Trim.Length > 0 Then
                            .txtMumps_Comment.Text = SqlCeResultSet("Mumps_Comment").ToString.Trim
                        End If

                        If SqlCeResultSet("ChickenPOX_Date").ToString.Trim.Length > 0 Then
                            .txtChickenPOX_Date.Text = SqlCeResultSet("ChickenPOX_Date").ToString.Trim
                        End If
                        If SqlCeResultSet("ChickenPOX_Comment").ToString.Trim.Length > 0 Then
                            .txtChickenPOX_Comment.Text = SqlCeResultSet("ChickenPOX_Comment").ToString.Trim
                        End If

                        If SqlCeResultSet("PC1").ToString.Trim.Length > 0 Then
                            .txtPC1.Text = SqlCeResultSet("PC1").ToString.Trim
                        End If
                        If SqlCeResultSet("PC2").ToString.Trim.Length > 0 Then
                            .txtPC2.Text = SqlCeResultSet("PC2").ToString.Trim
                        End If
                        If SqlCeResultSet("PC3").ToString.Trim.Length > 0 Then
                            .txtPC3.Text = SqlCeResultSet("PC3").ToString.Trim
                        End If
                        If SqlCeResultSet("PC4").ToString.Trim.Length > 0 Then
                            .txtPC4.Text = SqlCeResultSet("PC4").ToString.Trim
                        End If

                        If SqlCeResultSet("日本脳炎1").ToString.Trim.Length > 0 Then
                            .txtJE1.Text = SqlCeResultSet("日本脳炎1").ToString.Trim
                        End If
                        If SqlCeResultSet("日本脳炎2").ToString.Trim.Length > 0 Then
                            .txtJE2.Text = SqlCeResultSet("日本脳炎2").ToString.Trim
                        End If
                        If SqlCeResultSet("日本脳炎3").ToString.Trim.Length > 0 Then
                            .txtJE3.Text = SqlCeResultSet("日本脳炎3").ToString.Trim
                        End If
                        If SqlCeResultSet("日本脳炎4").ToString.Trim.Length > 0 Then
                            .txtJE4.Text = SqlCeResultSet("日本脳炎4").ToString.Trim
                        End If

                        If SqlCeResultSet("HepA1").ToString.Trim.Length > 0 Then
                            .txtHA1.Text = SqlCeResultSet("HepA1").ToString.Trim
                        End If
                        If SqlCeResultSet("HepA2").ToString.Trim.Length > 0 Then
                            .txtHA2.Text = SqlCeResultSet("HepA2").ToString.Trim
                        End If
                        If SqlCeResultSet("HepA3").ToString.Trim.Length > 0 Then
                            .txtHA3.Text = SqlCeResultSet("HepA3").ToString.Trim
                        End If
                        If SqlCeResultSet("HPV1").ToString.Trim.Length > 0 Then
                            .txtHPV1.Text = SqlCeResultSet("HPV1").ToString.Trim
                        End If
                        If SqlCeResultSet("HPV2").ToString.Trim.Length > 0 Then
                            .txtHPV2.Text = SqlCeResultSet("HPV2").ToString.Trim
                        End If
                        If SqlCeResultSet("HPV3").ToString.Trim.Length > 0 Then
                            .txtHPV3.Text = SqlCeResultSet("HPV3").ToString.Trim
                        End If

                        If SqlCeResultSet("狂犬病1").ToString.Trim.Length > 0 Then
                            .txtDoc1.Text = SqlCeResultSet("狂犬病1").ToString.Trim
                        End If
                        If SqlCeResultSet("狂犬病2").ToString.Trim.Length > 0 Then
                            .txtDoc2.Text = SqlCeResultSet("狂犬病2").ToString.Trim
                        End If
                        If SqlCeResultSet("狂犬病3").ToString.Trim.Length > 0 Then
                            .txtDoc3.Text = SqlCeResultSet("狂犬病3").ToString.Trim
                        End If

                        If SqlCeResultSet("腸チフス").ToString.Trim.Length > 0 Then
                            .txtTifusu.Text = SqlCeResultSet("腸チフス").ToString.Trim
                        End If
                        If SqlCeResultSet("ダニ媒介性脳炎").ToString.Trim.Length > 0 Then
                            .txtNoen.Text = SqlCeResultSet("ダニ媒介性脳炎").ToString.Trim
                        End If
                        If SqlCeResultSet("髄膜炎菌").ToString.Trim.Length > 0 Then
                            .txtZuimaku.Text = SqlCeResultSet("髄膜炎菌").ToString.Trim
                        End If

                        If SqlCeResultSet("ツ反日付").ToString.Trim.Length > 0 Then
                            .txtTuhan.Text = SqlCeResultSet("ツ反日付").ToString.Trim
                        End If
                        If SqlCeResultSet("ツ反結果").ToString.Trim.Length > 0 Then
                            .txtTuhan2.Text = SqlCeResultSet("ツ反結果").ToString.Trim
                        End If


                        ' Exit Do stops after the first row, so when the query returns several
                        ' rows only the first is shown.
                        Exit Do
                    Loop
                End With
                Show_Data_Compact = 0
            Else
                Show_Data_Compact = -1
            End If
            ' The connection is closed on both the found and the not-found path, and again in the
            ' Catch.
            intResult = DB_Close_Compact()
        Catch ex As Exception
            intResult = DB_Close_Compact()
            Return -1
        End Try
        '
    End Function
    '
    ' --- 指定コードのデータの取得 ---
    Public Function Show_Data_SQL(ByVal strWData As String) As Integer
        '
        ' --- データの読み込み ---
        '
        ' --- 変数の定義 ---
        '
        Dim intResult As Integer
        ' Performs the same mapping as Show_Data_Compact, but reads the first row of the SQL
        ' Server reader sqlDataRdr. The column names, the rule for empty columns, the doctor split
        ' and the 0 or -1 results are the same.
        Dim strDoctor As String
        Dim strDoctor2() As String
        '
        Try
            '
            ' --- データベースに接続、及び関係情報の取得 ---
            intResult = DB_Open_SQL()
            intResult = Execute_Query(strWData, 1)
            ' --- データの設定 ---
            If sqlDataRdr IsNot Nothing AndAlso sqlDataRdr.HasRows Then
                With frmMain
                    Do While sqlDataRdr.Read()
                        If sqlDataRdr("患者番号").ToString.Trim.Length > 0 Then
                            .txtCode.Text = sqlDataRdr("患者番号").ToString.Trim
                        End If
                        If sqlDataRdr("フリガナ").ToString.Trim.Length > 0 Then
                            .txtFurigana.Text = sqlDataRdr("フリガナ").ToString.Trim
                        End If
                        If sqlDataRdr("氏名").ToString.Trim.Length > 0 Then
                            .txtName.Text = sqlDataRdr("氏名").ToString.Trim
                        End If
                        If sqlDataRdr("氏名ローマ字").ToString.Trim.Length > 0 Then
                            .txtRomaji.Text = sqlDataRdr("氏名ローマ字").ToString.Trim
                        End If
                        If sqlDataRdr("性別").ToString.Trim.Length > 0 Then
                            .cmbSex.Text = sqlDataRdr("性別").ToString.Trim
                        End If
                        If sqlDataRdr("生年月日").ToString.Trim.Length > 0 Then
                            .txtBirthday.Text = Convert_Date_Wareki(CDate(sqlDataRdr("生年月日")), 3)
                        End If
                        If sqlDataRdr("発行日").ToString.Trim.Length > 0 Then
                            .txtCreateDay.Text = sqlDataRdr("発行日").ToString.Trim
                        End If
                        If sqlDataRdr("医師").ToString.Trim.Length > 0 Then
                            strDoctor = sqlDataRdr("医師").ToString
                            ' As in the compact version, part 2 of the split is the Japanese name
                            ' used to find the slot, and part 0 is the English name kept for slot
                            ' 0.
                            strDoctor2 = strDoctor.Split("&"c)
                            strDoctor = strDoctor2(2).Trim
                            intResult = Get_DoctorNumber(strDoctor)
                            ' The combo text is a two-digit slot number followed by the name,
                            ' because Print_Sheet and Save_Data read the slot back from the first
                            ' two characters. When the name is not in the table, Get_DoctorNumber
                            ' gives 0, so the text becomes "00" plus the name and refers to slot
                            ' 0, which the doctor loaders leave empty; the record's names are put
                            ' there, so printing and saving it again keep them.
                            If intResult = 0 Then strDoctorName(0) = strDoctor : strDoctorName_English(0) = strDoctor2(0).Trim
                            .cmbDoctor.Text = intResult.ToString("00") & strDoctor
                        End If
                        If sqlDataRdr("DPT1").ToString.Trim.Length > 0 Then
                            .txtDPT1.Text = sqlDataRdr("DPT1").ToString.Trim
                        End If
                        If sqlDataRdr("DPT2").ToString.Trim.Length > 0 Then
                            .txtDPT2.Text = sqlDataRdr("DPT2").ToString.Trim
                        End If
                        If sqlDataRdr("DPT3").ToString.Trim.Length > 0 Then
                            .txtDPT3.Text = sqlDataRdr("DPT3").ToString.Trim
                        End If
                        If sqlDataRdr("DPT4").ToString.Trim.Length > 0 Then
                            .txtDPT4.Text = sqlDataRdr("DPT4").ToString.Trim
                        End If

                        If sqlDataRdr("DPTIPV1").ToString.Trim.Length > 0 Then
                            .txtDPTIPV1.Text = sqlDataRdr("DPTIPV1").ToString.Trim
                        End If
                        If sqlDataRdr("DPTIPV2").ToString.Trim.Length > 0 Then
                            .txtDPTIPV2.Text = sqlDataRdr("DPTIPV2").ToString.Trim
                        End If
                        If sqlDataRdr("DPTIPV3").ToString.Trim.Length > 0 Then
                            .txtDPTIPV3.Text = sqlDataRdr("DPTIPV3").ToString.Trim
                        End If
                        If sqlDataRdr("DPTIPV4").ToString.Trim.Length > 0 Then
                            .txtDPTIPV4.Text = sqlDataRdr("DPTIPV4").ToString.Trim
                        End If

                        If sqlDataRdr("DT").ToString.Trim.Length > 0 Then
                            .txtDT.Text = sqlDataRdr("DT").ToString.Trim
                        End If
                        If sqlDataRdr("TOPV1").ToString.Trim.Length > 0 Then
                            .txtTOPV1.Text = sqlDataRdr("TOPV1").ToString.Trim
                        End If
                        If sqlDataRdr("TOPV2").ToString.Trim.Length > 0 Then
                            .txtTOPV2.Text = sqlDataRdr("TOPV2").ToString.Trim
                        End If

                        If sqlDataRdr("BCG").ToString.Trim.Length > 0 Then
                            .txtBCG.Text = sqlDataRdr("BCG").ToString.Trim
                        End If
                        If sqlDataRdr("BCG_Comment").ToString.Trim.Length > 0 Then
                            .txtBCGComment.Text = sqlDataRdr("BCG_Comment").ToString.Trim
                        End If

                        If sqlDataRdr("Measles").ToString.Trim.Length > 0 Then
                            .txtMeasles.Text = sqlDataRdr("Measles").ToString.Trim
                        End If
                        If sqlDataRdr("Rubella").ToString.Trim.Length > 0 Then
                            .txtRubella.Text = sqlDataRdr("Rubella").ToString.Trim
                        End If
                        If sqlDataRdr("Mumps").ToString.Trim.Length > 0 Then
                            .txtMumps.Text = sqlDataRdr("Mumps").ToString.Trim
                        End If

                        If sqlDataRdr("HB1").ToString.Trim.Length > 0 Then
                            .txtHB1.Text = sqlDataRdr("HB1").ToString.Trim
                        End If
                        If sqlDataRdr("HB2").ToString.Trim.Length > 0 Then
                            .txtHB2.Text = sqlDataRdr("HB2").ToString.Trim
                        End If
                        If sqlDataRdr("HB3").ToString.Trim.Length > 0 Then
                            .txtHB3.Text = sqlDataRdr("HB3").ToString.Trim
                        End If

                        If sqlDataRdr("ChickenPOX").ToString.Trim.Length > 0 Then
                            .txtChickenPOX.Text = sqlDataRdr("ChickenPOX").ToString.Trim
                        End If

                        If sqlDataRdr("HiB1").ToString.Trim.Length > 0 Then
                            .txtHib1.Text = sqlDataRdr("HiB1").ToString.Trim
                        End If
                        If sqlDataRdr("HiB2").ToString.Trim.Length > 0 Then
                            .txtHib2.Text = sqlDataRdr("HiB2").ToString.Trim
                        End If
                        If sqlDataRdr("HiB3").ToString.Trim.Length > 0 Then
                            .txtHib3.Text = sqlDataRdr("HiB3").ToString.Trim
                        End If
                        If sqlDataRdr("HiB4").ToString.Trim.Length > 0 Then
                            .txtHib4.Text = sqlDataRdr("HiB4").ToString.Trim
                        End If

                        If sqlDataRdr("Measles_Date").ToString.Trim.Length > 0 Then
                            .txtMeasles_Date.Text = sqlDataRdr("Measles_Date").ToString.Trim
                        End If
                        If sqlDataRdr("Measles_Comment").ToString.Trim.Length > 0 Then
                            .txtMeasles_Comment.Text = sqlDataRdr("Measles_Comment").ToString.Trim
                        End If

                        If sqlDataRdr("Rubella_Date").ToString.Trim.Length > 0 Then
                            .txtRubella_Date.Text = sqlDataRdr("Rubella_Date").ToString.Trim
                        End If
                        If sqlDataRdr("Rubella_Comment").ToString.Trim.Length > 0 Then
                            .txtRubella_Comment.Text = sqlDataRdr("Rubella_Comment").ToString.Trim
                        End If

                        If sqlDataRdr("Mumps_Date").ToString.Trim.Length > 0 Then
                            .txtMumps_Date.Text = sqlDataRdr("Mumps_Date").ToString.Trim
                        End If
                        If sqlDataRdr("Mumps_Comment").ToString.Trim.Length > 0 Then
                            .txtMumps_Comment.Text = sqlDataRdr("Mumps_Comment").ToString.Trim
                        End If

                        If sqlDataRdr("ChickenPOX_Date").ToString.Trim.Length > 0 Then
                            .txtChickenPOX_Date.Text = sqlDataRdr("ChickenPOX_Date").ToString.Trim
                        End If
                        If sqlDataRdr("ChickenPOX_Comment").ToString.Trim.Length > 0 Then
                            .txtChickenPOX_Comment.Text = sqlDataRdr("ChickenPOX_Comment").ToString.Trim
                        End If

                        If sqlDataRdr("PC1").ToString.Trim.Length > 0 Then
                            .txtPC1.Text = sqlDataRdr("PC1").ToString.Trim
                        End If
                        If sqlDataRdr("PC2").ToString.Trim.Length > 0 Then
                            .txtPC2.Text = sqlDataRdr("PC2").ToString.Trim
                        End If
                        If sqlDataRdr("PC3").ToString.Trim.Length > 0 Then
                            .txtPC3.Text = sqlDataRdr("PC3").ToString.Trim
                        End If
                        If sqlDataRdr("PC4").ToString.Trim.Length > 0 Then
                            .txtPC4.Text = sqlDataRdr("PC4").ToString.Trim
                        End If

                        If sqlDataRdr("日本脳炎1").ToString.Trim.Length > 0 Then
                            .txtJE1.Text = sqlDataRdr("日本脳炎1").ToString.Trim
                        End If
                        If sqlDataRdr("日本脳炎2").ToString.Trim.Length > 0 Then
                            .txtJE2.Text = sqlDataRdr("日本脳炎2").ToString.Trim
                        End If
                        If sqlDataRdr("日本脳炎3").ToString.Trim.Length > 0 Then
                            .txtJE3.Text = sqlDataRdr("日本脳炎3").ToString.Trim
                        End If
                        If sqlDataRdr("日本脳炎4").ToString.Trim.Length > 0 Then
                            .txtJE4.Text = sqlDataRdr("日本脳炎4").ToString.Trim
                        End If

                        If sqlDataRdr("HepA1").ToString.Trim.Length > 0 Then
                            .txtHA1.Text = sqlDataRdr("HepA1").ToString.Trim
                        End If
                        If sqlDataRdr("HepA2").ToString.Trim.Length > 0 Then
                            .txtHA2.Text = sqlDataRdr("HepA2").ToString.Trim
                        End If
                        If sqlDataRdr("HepA3").ToString.Trim.Length > 0 Then
                            .txtHA3.Text = sqlDataRdr("HepA3").ToString.Trim
                        End If
                        If sqlDataRdr("HPV1").ToString.Trim.Length > 0 Then
                            .txtHPV1.Text = sqlDataRdr("HPV1").ToString.Trim
                        End If
                        If sqlDataRdr("HPV2").ToString.Trim.Length > 0 Then
                            .txtHPV2.Text = sqlDataRdr("HPV2").ToString.Trim
                        End If
                        If sqlDataRdr("HPV3").ToString.Trim.Length > 0 Then
                            .txtHPV3.Text = sqlDataRdr("HPV3").ToString.Trim
                        End If

                        If sqlDataRdr("狂犬病1").ToString.Trim.Length > 0 Then
                            .txtDoc1.Text = sqlDataRdr("狂犬病1").ToString.Trim
                        End If
                        If sqlDataRdr("狂犬病2").ToString.Trim.Length > 0 Then
                            .txtDoc2.Text = sqlDataRdr("狂犬病2").ToString.Trim
                        End If
                        If sqlDataRdr("狂犬病3").ToString.Trim.Length > 0 Then
                            .txtDoc3.Text = sqlDataRdr("狂犬病3").ToString.Trim
                        End If

                        If sqlDataRdr("腸チフス").ToString.Trim.Length > 0 Then
                            .txtTifusu.Text = sqlDataRdr("腸チフス").ToString.Trim
                        End If
                        If sqlDataRdr("ダニ媒介性脳炎").ToString.Trim.Length > 0 Then
                            .txtNoen.Text = sqlDataRdr("ダニ媒介性脳炎").ToString.Trim
                        End If
                        If sqlDataRdr("髄膜炎菌").ToString.Trim.Length > 0 Then
                            .txtZuimaku.Text = sqlDataRdr("髄膜炎菌").ToString.Trim
                        End If

                        If sqlDataRdr("ツ反日付").ToString.Trim.Length > 0 Then
                            .txtTuhan.Text = sqlDataRdr("ツ反日付").ToString.Trim
                        End If
                        If sqlDataRdr("ツ反結果").ToString.Trim.Length > 0 Then
                            .txtTuhan2.Text = sqlDataRdr("ツ反結果").ToString.Trim
                        End If


                        Exit Do
                    Loop
                End With
                Show_Data_SQL = 0
            Else
                Show_Data_SQL = -1
            End If
            intResult = DB_Close_SQL()
        Catch ex As Exception
            intResult = DB_Close_SQL()
            Return -1
        End Try
        '
    End Function
    '
    Public Function Get_DoctorNumber(ByVal strWName As String) As Integer
        '
        ' --- データの読み込み ---
        '
        ' --- 変数の定義 ---
        '
        Dim intWCount As Integer
        ' Returns the first slot from 1 to 20 whose Japanese name equals the argument exactly,
        ' case and spacing included, or 0 when none does. Slot 0 is never searched, so 0 is only
        ' ever the not-found answer. An empty argument matches the first empty slot when the table
        ' filled fewer than 20.
        Get_DoctorNumber = 0
        '
        For intWCount = 1 To 20
            If strDoctorName(intWCount) = strWName Then
                Get_DoctorNumber = intWCount
                Exit For
            End If
        Next intWCount
        '
        End Function
    '

    ' --- データ変換 ---
    Public Function Convert_PrintData(ByVal strWData As String) As String
        ' Splits a stored "x && y" on "&" into "x ", "" and " y", and returns the outer parts on
        ' two lines: "x", a line break, then "y". An empty input gives an empty string. A
        ' non-empty input with fewer than two "&" characters throws when part 2 is read, and any
        ' text after a third "&" is dropped.
        Dim strData2() As String

        '
        Convert_PrintData = ""
        '
        If strWData.Length > 0 Then
            strData2 = strWData.Split("&"c)
            Convert_PrintData = strData2(0).Trim & vbNewLine & strData2(2).Trim
        End If
        '
    End Function


    ' --- データ変換 ---
    Public Function Convert_PrintData2(ByVal strWData As String) As String
        Dim strData2() As String

        '
        Convert_PrintData2 = ""
        '
        If strWData.Length > 0 Then
            ' Uses the same split as Convert_PrintData, but keeps both parts on one line with the
            ' second in brackets after two spaces, so "x && y" becomes "x  (y)". Input with fewer
            ' than two "&" characters throws in the same way.
            strData2 = strWData.Split("&"c)
            Convert_PrintData2 = strData2(0).Trim & "  (" & strData2(2).Trim & ")"
        End If
        '
    End Function

    ' --- SQL文字列の変換（引用符のエスケープ） ---
    Private Function Convert_SQLText(ByVal strWData As String) As String
        '
        If strWData Is Nothing Then
            ' Nothing gives an empty string, so a missing value is stored as '' rather than NULL.
            Return ""
        End If
        ' Doubling each single quote lets the text sit between the quotes of a SQL literal: it's
        ' becomes it''s.
        Return strWData.Replace("'", "''")
        '
    End Function

    ' --- ホストコンピュータの種類の取得 ---
    Public Function Get_Host_Type() As Integer
        '
        ' --- 変数の定義 ---
        Dim intResult As Integer = 0
        ' Returns the type from the first marker file found in the application folder: orca.dat
        ' gives 1, medicom.dat 2, solmelio.dat 3, and none of them gives 4.
        Dim strFileName_ORCA As String
        ' The files are checked in a fixed order, so when several marker files are present the
        ' first one in that order wins. The result is only returned; this function does not set
        ' intHostType.
        Dim strFileName_MedicomKai As String
        Dim strFileName_SOLMELIO As String
        '
        ' --- ホストコンピュータに関係情報の読込み ---
        strFileName_ORCA = Get_AppPath() & "\orca.dat"
        strFileName_MedicomKai = Get_AppPath() & "\medicom.dat"
        strFileName_SOLMELIO = Get_AppPath() & "\solmelio.dat"
        '
        If File.Exists(strFileName_ORCA) = True Then
            '
            ' --- ORCAの電子カルテ ---
            intResult = 1
        ElseIf File.Exists(strFileName_MedicomKai) = True Then
                '
                ' --- メソコム ---
                intResult = 2
            ElseIf File.Exists(strFileName_SOLMELIO) = True Then
                '
                ' --- ダイナミクスの統合病院システム ---
                intResult = 3
            Else
                intResult = 4
            End If
        '
        Get_Host_Type = intResult
    End Function

End Module

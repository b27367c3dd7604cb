Option Strict On
Option Explicit On

Imports System.Text
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Globalization

''' <summary>
''' 共通処理モジュール（INIファイル、パス、和暦・英語日付、ローマ字、カナ判定、ダイアログ、CSV出力）
''' </summary>
Module basNetKyoutuu

    ' --- 元号の定義（開始日の新しい順） ---
    Private ReadOnly datGengoStart() As Date = {New Date(2019, 5, 1), New Date(1989, 1, 8), New Date(1926, 12, 25), New Date(1912, 7, 30), New Date(1868, 10, 23)}
    ''' <summary>
    ''' The three arrays are parallel: index i in each describes the same era. Convert_Date_Wareki
    ''' and Parse_Date both depend on that matching order.
    ''' </summary>
    Private ReadOnly strGengoName() As String = {"令和", "平成", "昭和", "大正", "明治"}
    Private ReadOnly strGengoChar() As String = {"R", "H", "S", "T", "M"}

    ' --- ローマ字変換表（半角カナ → ヘボン式） ---
    Private ReadOnly strRomajiTable As String =
        "ｱA ｲI ｳU ｴE ｵO ｶKA ｷKI ｸKU ｹKE ｺKO ｻSA ｼSHI ｽSU ｾSE ｿSO ﾀTA ﾁCHI ﾂTSU ﾃTE ﾄTO " &
        "ﾅNA ﾆNI ﾇNU ﾈNE ﾉNO ﾊHA ﾋHI ﾌFU ﾍHE ﾎHO ﾏMA ﾐMI ﾑMU ﾒME ﾓMO ﾔYA ﾕYU ﾖYO " &
        "ﾗRA ﾘRI ﾙRU ﾚRE ﾛRO ﾜWA ｦO ﾝN ｶﾞGA ｷﾞGI ｸﾞGU ｹﾞGE ｺﾞGO ｻﾞZA ｼﾞJI ｽﾞZU ｾﾞZE ｿﾞZO " &
        "ﾀﾞDA ﾁﾞJI ﾂﾞZU ﾃﾞDE ﾄﾞDO ﾊﾞBA ﾋﾞBI ﾌﾞBU ﾍﾞBE ﾎﾞBO ﾊﾟPA ﾋﾟPI ﾌﾟPU ﾍﾟPE ﾎﾟPO ｳﾞBU"
    ''' <summary>
    ''' Built on the first Convert_Romaji call. Each space-separated table entry is split at its
    ''' first capital letter, so "ｶﾞGA" maps the two-character key ｶﾞ to GA.
    ''' </summary>
    Private dicRomaji As Dictionary(Of String, String)

#Region " INIファイル "
    '--------------------------------------------------------------------
    ' Title : GetPrivateProfileString
    '--------------------------------------------------------------------
    ' Function : INIファイルの [セクション] の キー=値 を取得する。
    '            （ファイル・セクション・キーが無い時は既定値）
    ' Return   : 取得した文字数（最大 nSize-1 文字）
    '--------------------------------------------------------------------
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String,
                                            ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        ' A Nothing default becomes "", so strValue is never Nothing when it is stored.
        Dim strValue As String = If(lpDefault, "")
        Dim strLines() As String
        Dim strSection As String = ""
        Dim intPos As Integer
        '
        ' --- データの取得 ---
        Try
            If File.Exists(lpFileName) Then
                ' A missing file, or one that cannot be read, leaves the default in strValue.
                strLines = File.ReadAllLines(lpFileName, Encoding.UTF8)
                For Each strLine As String In strLines
                    Dim strW As String = strLine.Trim
                    If strW.StartsWith("[") AndAlso strW.EndsWith("]") Then
                        ' Section names are trimmed and compared without regard to case. Key lines
                        ' before any header belong to section "".
                        strSection = strW.Substring(1, strW.Length - 2).Trim
                    ElseIf String.Equals(strSection, lpAppName, StringComparison.OrdinalIgnoreCase) Then
                        intPos = strW.IndexOf("="c)
                        ' intPos > 0 skips lines with no '=' and lines that start with '='. The
                        ' first matching key in the section wins.
                        If intPos > 0 AndAlso String.Equals(strW.Substring(0, intPos).Trim, lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                            ' Only the first '=' splits the line, so "Key = a=b" yields "a=b".
                            strValue = strW.Substring(intPos + 1).Trim
                            Exit For
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' 読めない時は既定値
        End Try
        '
        ' --- バッファーへの格納（nSize-1 文字まで） ---
        If nSize < 1 Then Return 0
        ' Example: nSize 256 keeps 255 characters. When nSize < 1, the buffer is left untouched.
        If strValue.Length > nSize - 1 Then strValue = strValue.Substring(0, nSize - 1)
        ' The buffer is cleared so that text from an earlier call cannot remain.
        lpReturnedString.Length = 0
        lpReturnedString.Append(strValue)
        Return strValue.Length
    End Function

    '--------------------------------------------------------------------
    ' Title : WritePrivateProfileString
    '--------------------------------------------------------------------
    ' Function : INIファイルの [セクション] に キー=値 を書き込む。
    '            （ファイル・セクション・キーが無い時は作成、有る時は値を置換）
    '            lpString が Nothing の時はキーを削除する。
    ' Return   : 成功 1 / 失敗 0
    '--------------------------------------------------------------------
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
        ' The file is read into lstLines, edited in memory and written back in full as UTF-8
        ' without a BOM. A file that did not exist is created.
        Dim lstLines As New List(Of String)
        Dim strSection As String = ""
        ' Points to the line after the target section's last non-blank line. A new key is inserted
        ' there.
        Dim intSectionEnd As Integer = -1     ' 対象セクションの最終行の次
        Dim intKeyLine As Integer = -1
        Dim intPos As Integer
        Dim intCount As Integer
        '
        Try
            ' --- 既存ファイルの読込み ---
            If File.Exists(lpFileName) Then
                lstLines.AddRange(File.ReadAllLines(lpFileName, Encoding.UTF8))
            End If
            '
            ' --- セクション・キーの検索 ---
            For intCount = 0 To lstLines.Count - 1
                Dim strW As String = lstLines(intCount).Trim
                If strW.StartsWith("[") AndAlso strW.EndsWith("]") Then
                    strSection = strW.Substring(1, strW.Length - 2).Trim
                    ' The search stops at the next header after the target section, so only the
                    ' first occurrence of that section is searched.
                    If intSectionEnd >= 0 Then Exit For
                    ' Pointing just past the header means a new key in an empty section goes
                    ' directly under it.
                    If String.Equals(strSection, lpAppName, StringComparison.OrdinalIgnoreCase) Then intSectionEnd = intCount + 1
                ElseIf String.Equals(strSection, lpAppName, StringComparison.OrdinalIgnoreCase) AndAlso intSectionEnd >= 0 Then
                    ' Blank lines do not move the insertion point. Example: "[Pass]", "A=1", "",
                    ' "[X]" gives 2, so a new key goes before the blank line.
                    If strW.Length > 0 Then intSectionEnd = intCount + 1
                    intPos = strW.IndexOf("="c)
                    If intPos > 0 AndAlso String.Equals(strW.Substring(0, intPos).Trim, lpKeyName, StringComparison.OrdinalIgnoreCase) Then
                        intKeyLine = intCount
                        Exit For
                    End If
                End If
            Next
            '
            ' --- データの設定 ---
            If intKeyLine >= 0 Then
                ' Nothing deletes the key, while an empty string writes "Key=". Deleting a key
                ' that is absent changes nothing, but the file is still written.
                If lpString Is Nothing Then
                    lstLines.RemoveAt(intKeyLine)
                Else
                    ' キー名は既存の表記のまま、値だけを置換
                    lstLines(intKeyLine) = lstLines(intKeyLine).Substring(0, lstLines(intKeyLine).IndexOf("="c)).Trim & "=" & lpString
                End If
            ElseIf lpString IsNot Nothing Then
                ' If the section is missing, its header is appended at the end of the file and the
                ' key goes right after it.
                If intSectionEnd < 0 Then
                    lstLines.Add("[" & lpAppName & "]")
                    intSectionEnd = lstLines.Count
                End If
                lstLines.Insert(intSectionEnd, lpKeyName & "=" & lpString)
            End If
            '
            ' --- ファイルへの書込み ---
            File.WriteAllLines(lpFileName, lstLines, New UTF8Encoding(False))
            Return 1
        Catch ex As Exception
            ' Any I/O error returns 0 and leaves the file unchanged.
            Return 0
        End Try
    End Function
#End Region

#Region " パス・コマンドライン "
    ' --- プログラムのフォルダー（末尾の区切り無し） ---
    Public Function Get_AppPath() As String
        ' Get_SysFileName combines this folder with Get_AppExeName to locate the INI file.
        Return Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ' --- プログラム名（拡張子無し） ---
    Public Function Get_AppExeName() As String
        Return Path.GetFileNameWithoutExtension(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    ' --- コマンドライン引数（プログラム名を除き空白区切り） ---
    Public Function Get_CommandLine() As String
        Dim strArgs() As String = Environment.GetCommandLineArgs()
        ' Element 0 is the program path, so a result of "" means no arguments were given.
        If strArgs.Length <= 1 Then Return ""
        ' Arguments are joined with single spaces. The quotes that kept one argument together are
        ' not put back.
        Return String.Join(" ", strArgs, 1, strArgs.Length - 1)
    End Function
#End Region

#Region " 日付変換 "
    '--------------------------------------------------------------------
    ' Title : Convert_Date_Wareki
    '--------------------------------------------------------------------
    ' Function : 日付を和暦に変換する。
    ' Argument : intMode 1 … 平成14年12月27日 / 3 … H14.12.27
    ' Return   : 和暦文字列（明治より前は ""）
    '--------------------------------------------------------------------
    Public Function Convert_Date_Wareki(ByVal datWDay As Date, ByVal intMode As Integer) As String
        Dim intYear As Integer
        '
        For intCount As Integer = 0 To datGengoStart.Length - 1
            ' Only the date part is compared. Because the list runs newest first, the first era
            ' whose start day has been reached is the right one. Days before the last start fall
            ' through to "".
            If datWDay.Date >= datGengoStart(intCount) Then
                ' --- 元号の年（元年 = 1） ---
                intYear = datWDay.Year - datGengoStart(intCount).Year + 1
                ' Only mode 3 gives the letter form with two-digit fields. Every other mode gives
                ' the kanji form without padding, and year 1 appears as the number 1.
                If intMode = 3 Then
                    Return strGengoChar(intCount) & intYear.ToString("00") & "." & datWDay.Month.ToString("00") & "." & datWDay.Day.ToString("00")
                Else
                    Return strGengoName(intCount) & intYear.ToString & "年" & datWDay.Month.ToString & "月" & datWDay.Day.ToString & "日"
                End If
            End If
        Next
        Return ""
    End Function

    '--------------------------------------------------------------------
    ' Title : Convert_Date2English_string
    '--------------------------------------------------------------------
    ' Function : 西暦・和暦の日付文字列を英語の日付にする。
    ' Argument : intFlag 0 … December 27, 2002 / 1 … December 2002（年月のみ）
    ' Return   : 英語日付（日付で無い時は ""）
    '--------------------------------------------------------------------
    Public Function Convert_Date2English_string(ByVal strWDay As String, ByVal intFlag As Integer) As String
        Dim datWDay As Date
        '
        If Not Parse_Date(strWDay, datWDay) Then Return ""
        If intFlag = 1 Then
            ' InvariantCulture keeps month names in English whatever the system culture is. Only
            ' flag 1 drops the day.
            Return datWDay.ToString("MMMM yyyy", CultureInfo.InvariantCulture)
        Else
            Return datWDay.ToString("MMMM d, yyyy", CultureInfo.InvariantCulture)
        End If
    End Function

    '--------------------------------------------------------------------
    ' Title : Convert_Date_YYYYMMDD
    '--------------------------------------------------------------------
    ' Function : 西暦・和暦の日付文字列を 年 区切り 月 区切り 日 にする。
    ' Sample   : Convert_Date_YYYYMMDD("H14.12.27", "") → 20021227
    ' Return   : 日付文字列（日付で無い時は ""）
    '--------------------------------------------------------------------
    Public Function Convert_Date_YYYYMMDD(ByVal strWDay As String, ByVal strSeparator As String) As String
        Dim datWDay As Date
        '
        If Not Parse_Date(strWDay, datWDay) Then Return ""
        ' The separator goes between every field; an empty separator gives eight digits, as in
        ' 20021227.
        Return datWDay.Year.ToString("0000") & strSeparator & datWDay.Month.ToString("00") & strSeparator & datWDay.Day.ToString("00")
    End Function

    ' --- 日付文字列（和暦 H14.12.27 / S55/1/2 / 平成14年12月27日、西暦）を日付にする ---
    Private Function Parse_Date(ByVal strWDay As String, ByRef datWDay As Date) As Boolean
        Dim mchW As Match
        Dim intIndex As Integer
        Dim intYear As Integer
        '
        If strWDay Is Nothing Then Return False
        strWDay = strWDay.Trim
        ' Nothing, empty or blank input gives False.
        If strWDay.Length = 0 Then Return False
        '
        ' --- 和暦（元号記号 または 元号名） ---
        mchW = Regex.Match(strWDay, "^([MTSHR])([0-9]{1,2})[./]([0-9]{1,2})[./]([0-9]{1,2})$", RegexOptions.IgnoreCase)
        If mchW.Success Then
            intIndex = Array.IndexOf(strGengoChar, mchW.Groups(1).Value.ToUpper)
        Else
            ' Only the kanji form accepts 元 for year 1.
            mchW = Regex.Match(strWDay, "^(明治|大正|昭和|平成|令和)([0-9]{1,2}|元)年([0-9]{1,2})月([0-9]{1,2})日$")
            If mchW.Success Then intIndex = Array.IndexOf(strGengoName, mchW.Groups(1).Value)
        End If
        If mchW.Success Then
            intYear = If(mchW.Groups(2).Value = "元", 1, Integer.Parse(mchW.Groups(2).Value))
            Try
                ' Western year = era start year + era year − 1. A month or day out of range, such
                ' as month 13, throws and returns False.
                datWDay = New Date(datGengoStart(intIndex).Year + intYear - 1, Integer.Parse(mchW.Groups(3).Value), Integer.Parse(mchW.Groups(4).Value))
                Return True
            Catch ex As ArgumentOutOfRangeException
                Return False
            End Try
        End If
        '
        ' --- 西暦 ---
        Return Date.TryParse(strWDay, CultureInfo.CurrentCulture, DateTimeStyles.None, datWDay)
    End Function
#End Region

#Region " ローマ字変換 "
    '--------------------------------------------------------------------
    ' Title : Convert_Romaji
    '--------------------------------------------------------------------
    ' Function : 半角カナのフリガナをパスポート式ヘボン式ローマ字（大文字）にする。
    ' Sample   : Convert_Romaji("ﾔﾏﾀﾞ ﾀﾛｳ") → YAMADA TARO
    ' Caution  : 長音（OU・OO・UU・ｰ）は書かない。ｯ は次の子音を重ねる（CH の前は T）。
    '            ﾝ は B・M・P の前で M。
    '--------------------------------------------------------------------
    Public Function Convert_Romaji(ByVal strFurigana As String) As String
        ' The first pass breaks the kana into romaji syllables. ｯ and ﾝ depend on the syllable
        ' that follows, so they are resolved in a second pass.
        Dim lstSyllable As New List(Of String)     ' 音節（" " は空白、"*" は ｯ）
        Dim strKey As String
        Dim strLast As String
        Dim intIndex As Integer
        Dim intCount As Integer = 0
        Dim sbResult As New StringBuilder
        '
        ' --- 変換表の作成 ---
        If dicRomaji Is Nothing Then
            dicRomaji = New Dictionary(Of String, String)
            For Each strEntry As String In strRomajiTable.Split(" "c)
                intIndex = strEntry.IndexOfAny("ABCDEFGHIJKLMNOPQRSTUVWXYZ".ToCharArray)
                dicRomaji(strEntry.Substring(0, intIndex)) = strEntry.Substring(intIndex)
            Next
        End If
        '
        ' --- 音節に分解 ---
        Do While intCount < strFurigana.Length
            strKey = strFurigana(intCount).ToString
            intCount += 1
            ' A character and its following dakuten or handakuten are read as one key when the
            ' pair is in the table. A dakuten that forms no pair falls through to the pass-through
            ' branch below.
            If intCount < strFurigana.Length AndAlso dicRomaji.ContainsKey(strKey & strFurigana(intCount)) Then
                strKey &= strFurigana(intCount)     ' 濁点・半濁点
                intCount += 1
            End If
            ' strLast is the previous syllable. The small-kana and long-vowel rules use it to
            ' merge or drop characters.
            strLast = If(lstSyllable.Count > 0, lstSyllable(lstSyllable.Count - 1), "")
            ' Half-width and full-width spaces both become a single space syllable.
            If strKey = " " OrElse strKey = "　" Then
                lstSyllable.Add(" ")
            ElseIf strKey = "ｰ" OrElse strKey = "ー" Then
                ' 長音記号は書かない
            ElseIf strKey = "ｯ" Then
                lstSyllable.Add("*")
            ElseIf "ｬｭｮ".Contains(strKey) Then
                ' 拗音（ｷｬ KYA、ｼｬ SHA、ﾁｬ CHA、ｼﾞｬ JA）
                Dim strVowel As String = "AUO".Substring("ｬｭｮ".IndexOf(strKey), 1)
                If strLast.Length >= 2 AndAlso strLast.EndsWith("I") Then
                    strLast = strLast.Substring(0, strLast.Length - 1)
                    If Not (strLast.EndsWith("SH") OrElse strLast.EndsWith("CH") OrElse strLast = "J") Then strLast &= "Y"
                    lstSyllable(lstSyllable.Count - 1) = strLast & strVowel
                Else
                    lstSyllable.Add("Y" & strVowel)
                End If
            ElseIf "ｧｨｩｪｫ".Contains(strKey) Then
                ' 小さい母音（ﾌｧ FA、ﾃｨ TI、ｼｪ SHE）
                Dim strVowel As String = "AIUEO".Substring("ｧｨｩｪｫ".IndexOf(strKey), 1)
                ' Example: ﾌ FU + ｧ gives FA, and ﾃ TE + ｨ gives TI. A small vowel after a lone
                ' vowel or a space becomes its own syllable.
                If strLast.Length >= 2 AndAlso "AIUEO".Contains(strLast.Substring(strLast.Length - 1)) Then
                    lstSyllable(lstSyllable.Count - 1) = strLast.Substring(0, strLast.Length - 1) & strVowel
                Else
                    lstSyllable.Add(strVowel)
                End If
            ElseIf dicRomaji.ContainsKey(strKey) Then
                ' 長音（OU・OO → O、UU → U）は書かない
                If Not ((strKey = "ｳ" AndAlso (strLast.EndsWith("O") OrElse strLast.EndsWith("U"))) OrElse
                        (strKey = "ｵ" AndAlso strLast.EndsWith("O"))) Then
                    lstSyllable.Add(dicRomaji(strKey))
                End If
            Else
                ' Characters not in the table, such as Latin letters, digits or full-width kana,
                ' are kept and uppercased.
                lstSyllable.Add(strKey.ToUpper)
            End If
        Loop
        '
        ' --- 促音・撥音の処理 ---
        For intCount = 0 To lstSyllable.Count - 1
            Dim strNext As String = If(intCount + 1 < lstSyllable.Count, lstSyllable(intCount + 1), "")
            If lstSyllable(intCount) = "*" Then
                ' Example: ﾏｯﾁ gives MATCHI. ｯ before another consonant repeats that consonant. At
                ' the end, before a vowel or before the one-letter N, it writes nothing.
                If strNext.StartsWith("CH") Then
                    sbResult.Append("T")
                ElseIf strNext.Length >= 2 AndAlso Not "AIUEO".Contains(strNext.Substring(0, 1)) Then
                    sbResult.Append(strNext.Substring(0, 1))
                End If
            ElseIf lstSyllable(intCount) = "N" AndAlso strNext.Length > 0 AndAlso "BMP".Contains(strNext.Substring(0, 1)) Then
                sbResult.Append("M")
            Else
                sbResult.Append(lstSyllable(intCount))
            End If
        Next
        Return sbResult.ToString
    End Function
#End Region

#Region " カナ判定 "
    ' --- カタカナ１文字（全角・長音・半角） ---
    Public Function Is_Katakana1(ByVal chrC As Char) As Boolean
        ' The half-width range runs from ｦ to the handakuten, so half-width small kana, the long
        ' mark and both voicing marks count as katakana.
        Return (chrC >= ChrW(&H30A1) AndAlso chrC <= ChrW(&H30FA)) OrElse chrC = ChrW(&H30FC) OrElse
               (chrC >= ChrW(&HFF66) AndAlso chrC <= ChrW(&HFF9F))
    End Function

    ' --- ひらがな１文字 ---
    Public Function Is_Hiragana1(ByVal chrC As Char) As Boolean
        ' The long mark is outside this range; Is_Hiragana accepts it separately.
        Return chrC >= ChrW(&H3041) AndAlso chrC <= ChrW(&H3096)
    End Function

    ' --- 文字列がすべてカタカナ（空白・長音可） ---
    Public Function Is_KatakanaAll(ByVal strW As String) As Boolean
        ' Returns False for Nothing, empty or space-only input. Otherwise every character must be
        ' katakana or a half- or full-width space.
        If String.IsNullOrEmpty(strW) OrElse strW.Trim(" "c, "　"c).Length = 0 Then Return False
        Return strW.All(Function(c) Is_Katakana1(c) OrElse c = " "c OrElse c = "　"c)
    End Function

    ' --- 文字列がすべてひらがな（空白・長音可） ---
    Public Function Is_Hiragana(ByVal strW As String) As Boolean
        If String.IsNullOrEmpty(strW) OrElse strW.Trim(" "c, "　"c).Length = 0 Then Return False
        ' Both the full-width and the half-width long mark are accepted along with hiragana.
        Return strW.All(Function(c) Is_Hiragana1(c) OrElse c = " "c OrElse c = "　"c OrElse c = ChrW(&H30FC) OrElse c = ChrW(&HFF70))
    End Function
#End Region

#Region " ファイル・フォルダー "
    '--------------------------------------------------------------------
    ' Title : Get_FileName
    '--------------------------------------------------------------------
    ' Function : ファイル選択ダイアログ（既存ファイル・新しいファイル名の両方可）
    ' Return   : 選択したパス（キャンセル時は ""）
    '--------------------------------------------------------------------
    Public Function Get_FileName(ByVal strDefaultName As String, ByVal strForder As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Using dlgFile As New OpenFileDialog
            dlgFile.FileName = strDefaultName
            dlgFile.InitialDirectory = strForder
            dlgFile.Filter = strFilter
            dlgFile.Title = strTitle
            ' With CheckFileExists off, a new name can be typed, so the result can serve as a save
            ' target. The folder must still exist.
            dlgFile.CheckFileExists = False
            dlgFile.CheckPathExists = True
            ' Using disposes the dialog even when the method returns from inside the block.
            If dlgFile.ShowDialog() = DialogResult.OK Then Return dlgFile.FileName
        End Using
        Return ""
    End Function

    ' --- フォルダー選択ダイアログ（キャンセル時は ""） ---
    Public Function Get_Forder(ByVal strDescription As String, ByVal strForder As String) As String
        Using dlgForder As New FolderBrowserDialog
            dlgForder.Description = strDescription
            dlgForder.SelectedPath = strForder
            If dlgForder.ShowDialog() = DialogResult.OK Then Return dlgForder.SelectedPath
        End Using
        Return ""
    End Function

    ' --- フォルダーの作成（途中のフォルダーも作成） 0 / -1 ---
    Public Function Create_Forder(ByVal strPath As String) As Integer
        Try
            ' Missing parent folders are created, and an existing folder is not an error. Any
            ' exception, such as an invalid path or denied access, returns -1.
            Directory.CreateDirectory(strPath)
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ' --- ファイルの存在確認 ---
    Public Function File_Found(ByVal strPath As String) As Boolean
        Return File.Exists(strPath)
    End Function

    '--------------------------------------------------------------------
    ' Title : DGV2CSV
    '--------------------------------------------------------------------
    ' Function : DataGridView の表示列（見出し行と各行）を CSV に書き出す。
    '            （UTF-8 BOM付き、カンマ・引用符・改行を含む値は "" で囲む）
    ' Return   : 0 正常 / -1 エラー
    '--------------------------------------------------------------------
    Public Function DGV2CSV(ByVal dgvW As DataGridView, ByVal strPath As String) As Integer
        Dim lstColumn As List(Of DataGridViewColumn)
        '
        ' --- 表示列（表示順） ---
        lstColumn = dgvW.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        '
        Try
            ' An existing file is overwritten. UTF8Encoding(True) writes a BOM.
            Using swW As New StreamWriter(strPath, False, New UTF8Encoding(True))
                swW.NewLine = vbCrLf
                ' --- 見出し行 ---
                swW.WriteLine(String.Join(",", lstColumn.Select(Function(c) Csv_Field(c.HeaderText))))
                ' --- データ行 ---
                For Each rowW As DataGridViewRow In dgvW.Rows
                    ' The empty row used for entering new data is skipped.
                    If rowW.IsNewRow Then Continue For
                    ' Cells are read by column Index. Convert.ToString turns Nothing or DBNull
                    ' into "".
                    swW.WriteLine(String.Join(",", lstColumn.Select(Function(c) Csv_Field(Convert.ToString(rowW.Cells(c.Index).Value)))))
                Next
            End Using
            Return 0
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ' --- CSV の１項目（必要な時は "" で囲む） ---
    Private Function Csv_Field(ByVal strW As String) As String
        If strW Is Nothing Then Return ""
        If strW.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            ' Example: ab"c becomes "ab""c", with inner quotes doubled and the value wrapped in
            ' quotes.
            Return """" & strW.Replace("""", """""") & """"
        End If
        Return strW
    End Function
#End Region

End Module

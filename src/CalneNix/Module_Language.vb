' Holds the program's user-facing text in three languages and applies it. MyLanguage fills a set
' of shared message-string fields, and MyFormLanguage writes captions, header texts, tags and
' radio-button states directly onto the controls of many UI objects. Both subs read the same
' shared MyLangSetting. Each treats "CHT" and "CHS" as the two Chinese variants and any other
' value as English, and each ends by saving MyLangSetting to the current user's registry. Callers
' set MyLangSetting first and then call either or both subs, because neither sub relies on the
' other having run. Both run under On Error Resume Next, so a failing statement is skipped and the
' rest still run.
Imports Microsoft.Win32
Imports log4net

''' <summary>
''' Members of a Module are shared and can be reached from anywhere in the project without
''' qualification. Every field below is therefore a single program-wide value that any code can read
''' or overwrite between calls.
''' </summary>
Module Module_Language
    ''' <summary>
    ''' One speech object is created when the module is first used and lives for the rest of the
    ''' run. Nothing in this module calls it.
    ''' </summary>
    Public SpeechLib As New text_to_speech.text_to_speech
    ''' <summary>
    ''' A single logger, obtained once from log4net's LogManager and shared by every caller through
    ''' this module.
    ''' </summary>
    Public liveCenterLog As ILog = log4net.LogManager.GetLogger("")
    ''' <summary>
    ''' The D suffix makes this a Decimal literal, so 2.4 is held exactly rather than as a binary
    ''' floating-point approximation. Being a Const, it is fixed at compile time and cannot be
    ''' reassigned.
    ''' </summary>
    Public Const DelayDefalutSecond As Decimal = 2.4D
    ''' <summary>
    ''' Language code read by both subs. Only "CHT" and "CHS" are tested; every other value selects
    ''' the English text. That includes this default "ENG" and any unexpected code such as "JPN".
    ''' </summary>
    Public MyLangSetting As String = "ENG"

    ''' <summary>
    ''' The message fields hold no text until MyLanguage runs. Each call overwrites them in place,
    ''' so a field that a branch does not assign keeps whatever an earlier call left in it.
    ''' </summary>
    Public Lan_rStr1 As String = ""
    Public Lan_rStr10 As String = ""
    Public Lan_rStr11 As String = ""
    Public Lan_rStr12 As String = ""
    Public Lan_rStr13 As String = ""
    Public Lan_rStr14 As String = ""
    Public Lan_rStr15 As String = ""
    Public Lan_rStr16 As String = ""
    Public Lan_rStr17 As String = ""
    Public Lan_rStr18 As String = ""
    Public Lan_rStr19 As String = ""
    ''' <summary>
    ''' Fields are listed in string sort order of their names (1, 10, 11 … 19, 2, 20 …). That is why
    ''' Lan_rStr2 sits after Lan_rStr19 instead of after Lan_rStr1; the order has no effect on
    ''' behaviour.
    ''' </summary>
    Public Lan_rStr2 As String = ""
    Public Lan_rStr20 As String = ""
    Public Lan_rStr21 As String = ""
    Public Lan_rStr22 As String = ""
    Public Lan_rStr23 As String = ""
    Public Lan_rStr24 As String = ""
    Public Lan_rStr25 As String = ""
    Public Lan_rStr26 As String = ""
    Public Lan_rStr27 As String = ""
    Public Lan_rStr28 As String = ""
    Public Lan_rStr29 As String = ""
    Public Lan_rStr3 As String = ""
    Public Lan_rStr30 As String = ""
    Public Lan_rStr31 As String = ""
    Public Lan_rStr32 As String = ""
    Public Lan_rStr33 As String = ""
    Public Lan_rStr34 As String = ""
    Public Lan_rStr35 As String = ""
    Public Lan_rStr36 As String = ""
    Public Lan_rStr37 As String = ""
    Public Lan_rStr38 As String = ""
    Public Lan_rStr39 As String = ""
    Public Lan_rStr4 As String = ""
    Public Lan_rStr40 As String = ""
    Public Lan_rStr41 As String = ""
    Public Lan_rStr42 As String = ""
    Public Lan_rStr43 As String = ""
    Public Lan_rStr44 As String = ""
    Public Lan_rStr45 As String = ""
    Public Lan_rStr46 As String = ""
    Public Lan_rStr47 As String = ""
    Public Lan_rStr48 As String = ""
    Public Lan_rStr49 As String = ""

    Public Lan_rStr5 As String = ""
    Public Lan_rStr50 As String = ""
    Public Lan_rStr51 As String = ""
    Public Lan_rStr52 As String = ""
    Public Lan_rStr53 As String = ""
    Public Lan_rStr54 As String = ""
    Public Lan_rStr55 As String = ""
    Public Lan_rStr56 As String = ""
    Public Lan_rStr57 As String = ""
    Public Lan_rStr58 As String = ""
    Public Lan_rStr59 As String = ""

    Public Lan_rStr60 As String = ""
    Public Lan_rStr61 As String = ""
    Public Lan_rStr62 As String = ""

    Public Lan_rStr6 As String = ""
    Public Lan_rStr7 As String = ""
    Public Lan_rStr8 As String = ""
    Public Lan_rStr9 As String = ""

    Public Lan_rStr70 As String = ""

    ''' <summary>
    ''' The suffixed fields are assigned in all three branches of MyLanguage together with the
    ''' numbered ones. A new field added here needs a value in every branch too.
    ''' </summary>
    Public Lan_rStr2016011_001 As String = ""
    Public Lan_rStr2016011_002 As String = ""
    Public Lan_rStr2016011_003 As String = ""
    Public Lan_rStr2016011_004 As String = ""

    Public Lan_rStr20190317_Rokid_001 As String = ""

    Public Lan_rStr_AI_001 As String = ""

    ''' <summary>
    ''' Fills the message fields from MyLangSetting through one If/ElseIf/Else chain: "CHT" picks
    ''' the traditional-Chinese set, "CHS" the simplified-Chinese set, and anything else the English
    ''' set. Only fields are written and no control text changes, so captions already on screen need
    ''' MyFormLanguage. The sub finishes by storing the code in the registry.
    ''' </summary>
    Sub MyLanguage()
        ' With Resume Next in force, a statement that raises is skipped and execution goes on with
        ' the next one. Plain string assignments do not raise, so this matters most for the
        ' registry write at the end. If that write fails, the failure is swallowed and the caller
        ' is not told.
        On Error Resume Next

        ' This is an exact match on the code. All three branches assign the same field names, and
        ' that matters: a field left out of one branch would keep the text of whichever language
        ' was loaded before.
        If MyLangSetting = "CHT" Then
            Lan_rStr1 = "密碼錯誤!!"
            Lan_rStr10 = "產品序號輸入錯誤，程式將自動關閉!!"
            Lan_rStr11 = "檔案"
            Lan_rStr12 = "  遺失"
            ' The characters listed in this message appear in all three language variants. If the
            ' set of rejected characters changes, each variant's list needs the same edit.
            Lan_rStr13 = "請勿出現特殊符號()@#$|;$@/\，請重新輸入!!"
            Lan_rStr14 = "已有相同名稱的設定，請更改名稱!!"
            Lan_rStr15 = "是否要刪除此按鈕，選取Yes將直接儲存無法復原!!"
            Lan_rStr16 = "新增按鈕?"
            Lan_rStr17 = "請勿空白!!"
            Lan_rStr18 = "請改名稱!!"
            Lan_rStr19 = "遺失class.tab，系統將自動關閉，請重新安裝!!"
            Lan_rStr2 = " eMail格式錯誤!!"
            Lan_rStr20 = "遺失incSubClass.tab，系統將自動關閉，請重新安裝!!"
            Lan_rStr21 = "是否要修改此按鈕，選取Yes將直接儲存無法復原!!"
            Lan_rStr22 = "是否要刪除此按鈕，選取Yes將直接儲存無法復原!!"
            Lan_rStr23 = "請勿空白!!"
            Lan_rStr24 = "請確認COM PORT設定"
            Lan_rStr25 = "irc遺失---"
            Lan_rStr26 = "無法存檔，請確認TAB檔之正確性"
            Lan_rStr27 = "不可跨越模組!!"
            Lan_rStr28 = "儲存完成!!"
            Lan_rStr29 = "密碼不一致!!"
            Lan_rStr3 = "已開啟!!"
            Lan_rStr30 = "目前無任何裝置連結，請重新確認驅動程式與裝置皆已正常運作!!"
            Lan_rStr31 = "目前偵測到的裝置為"
            Lan_rStr32 = "斷線，請重置Com Port"
            ' The 1~256 range exists here only as text. The same bounds appear in Lan_rStr39 and
            ' in both other language sets, so changing the range means editing six strings.
            Lan_rStr33 = "請輸入Com Port (1~256) , 若有插入Saver請移除"
            ' The 0.0~1800.0 second range also lives only in message text, once per language, so
            ' all three variants must change together.
            Lan_rStr34 = "延遲0.0~1800.0秒"
            Lan_rStr35 = "設定延遲時間"
            Lan_rStr36 = "加入標題"
            Lan_rStr37 = "尋找中!!"
            Lan_rStr38 = "取得Saver的設定值為"
            Lan_rStr39 = "請輸入Com Port (1~256)"
            Lan_rStr4 = " 遺失重要檔案，請重新安裝"
            Lan_rStr40 = "Saver Com Port 設定"
            Lan_rStr41 = "請確認Saver設定或是Com Port錯誤"
            Lan_rStr42 = "發射中..."
            Lan_rStr43 = "請先關閉編輯視窗!!"
            Lan_rStr44 = "1.請準備好Saver"
            Lan_rStr45 = "啟動"
            Lan_rStr46 = "停止"
            Lan_rStr47 = "超過主螢幕範圍!!"
            Lan_rStr48 = "無法存檔"
            Lan_rStr49 = "新裝置"
            ' Lan_rStr5 carries the same text as Lan_rStr4 in every branch. The two are set
            ' independently, so rewording one leaves the other as it was.
            Lan_rStr5 = " 遺失重要檔案，請重新安裝"
            Lan_rStr50 = "新所在"
            Lan_rStr51 = "目前無任何資料，請進入編輯模式進行編輯。"
            Lan_rStr52 = "描述"
            Lan_rStr53 = "無法將更新檔案傳送至Terminal"
            Lan_rStr54 = "解壓縮成功!!"
            Lan_rStr55 = "請確定網路設定是否正確"
            Lan_rStr56 = " 關閉 "
            Lan_rStr57 = "請選擇ZWave裝置"
            Lan_rStr58 = "請設定觸發數值"
            ' The "@Dog" wording is kept as a Latin token inside the Chinese text in both Chinese
            ' sets; the English set spaces it as "@ Dog".
            Lan_rStr59 = "@Dog不存在"
            Lan_rStr60 = "請確認ZWave控制器已插入"
            Lan_rStr61 = "請關閉裝置管理視窗"
            Lan_rStr6 = " Style , 程式將自動關閉."
            Lan_rStr7 = "請輸入包裝上之產品序號"
            Lan_rStr8 = "產品序號"
            Lan_rStr9 = "輸入錯誤，是否重新輸入"

            ' The suffixed fields are set inside the same branch as the numbered ones, so they
            ' always switch language together with them.
            Lan_rStr2016011_001 = "已開啟"
            Lan_rStr2016011_002 = "已關閉"
            Lan_rStr2016011_003 = "是否要清除?"
            ' _003 and _004 hold identical text in all three branches. They are separate fields,
            ' so both need editing if they are meant to stay equal.
            Lan_rStr2016011_004 = "是否要清除?"

            ' A reset confirmation. The Chinese variants add an instruction after it, while the
            ' English text is only the confirmation.
            Lan_rStr20190317_Rokid_001 = "已重置, 請至若琪APP選擇設備"
            Lan_rStr_AI_001 = "A.I離線語音控制.你可以呼叫喚醒詞.听到應答後.再说控制指令:"
        ElseIf MyLangSetting = "CHS" Then
            Lan_rStr1 = "密码错误!!"
            Lan_rStr10 = "产品序号输入错误，程式将自动关闭!!"
            Lan_rStr11 = "档案"
            Lan_rStr12 = " 遗失"
            Lan_rStr13 = "请勿出现特殊符号()@#$|;$@/\，请重新输入!!"
            Lan_rStr14 = "已有相同名称的设定，请更改名称!!"
            Lan_rStr15 = "是否要删除此按钮，选取Yes将直接储存无法复原!!"
            Lan_rStr16 = "新增按钮?"
            Lan_rStr17 = "请勿空白!!"
            Lan_rStr18 = "请改名称!!"
            Lan_rStr19 = "遗失class.tab，系统将自动关闭，请重新安装!!"
            Lan_rStr2 = " eMail格式错误!!"
            Lan_rStr20 = "遗失incSubClass.tab，系统将自动关闭，请重新安装!!"
            Lan_rStr21 = "是否要修改此按钮，选取Yes将直接储存无法复原!!"
            Lan_rStr22 = "是否要删除此按钮，选取Yes将直接储存无法复原!!"
            Lan_rStr23 = "请勿空白!!"
            Lan_rStr24 = "请确认COM PORT设定"
            Lan_rStr25 = "irc遗失---"
            Lan_rStr26 = "无法存档，请确认TAB档之正确性"
            Lan_rStr27 = "不可跨越模组!!"
            Lan_rStr28 = "储存完成!!"
            Lan_rStr29 = "密码不一致!!"
            Lan_rStr3 = "已开启!!"
            Lan_rStr30 = "目前无任何装置连结，请重新确认驱动程式与装置皆已正常运作!!"
            Lan_rStr31 = "目前侦测到的装置为"
            Lan_rStr32 = "断线，请重置Com Port"
            Lan_rStr33 = "请输入Com Port (1~256) , 若有插入Saver请移除"
            Lan_rStr34 = "延迟0.0~1800.0秒"
            Lan_rStr35 = "设定延迟时间"
            Lan_rStr36 = "加入标题"
            Lan_rStr37 = "寻找中!!"
            Lan_rStr38 = "取得Saver的设定值为"
            Lan_rStr39 = "请输入Com Port (1~256)"
            Lan_rStr4 = " 遗失重要档案，请重新安装"
            Lan_rStr40 = "Saver Com Port 设定"
            Lan_rStr41 = "请确认Saver设定或是Com Port错误"
            Lan_rStr42 = "发射中..."
            Lan_rStr43 = "请先关闭编辑视窗!!"
            Lan_rStr44 = "1.请准备好Saver"
            Lan_rStr45 = "启动"
            Lan_rStr46 = "停止"
            Lan_rStr47 = "超过主萤幕范围!!"
            Lan_rStr48 = "无法存档"
            Lan_rStr49 = "新装置"
            Lan_rStr5 = " 遗失重要档案，请重新安装"
            Lan_rStr50 = "新所在"
            Lan_rStr51 = "目前无任何资料，请进入编辑模式进行编辑。"
            Lan_rStr52 = "描述"
            Lan_rStr53 = "无法将更新档案传送至Terminal"
            Lan_rStr54 = "解压缩成功!!"
            Lan_rStr55 = "请确定网路设定是否正确"
            Lan_rStr56 = " 关闭 "
            Lan_rStr57 = "请选择ZWave装置"
            Lan_rStr58 = "请设定触发数值"
            Lan_rStr59 = "@Dog不存在"
            Lan_rStr60 = "请确认ZWave控制器已插入"
            Lan_rStr61 = "请关闭装置管理视窗"
            Lan_rStr6 = " Style , 程式将自动关闭."
            Lan_rStr7 = "请输入包装上之产品序号"
            Lan_rStr8 = "产品序号"
            Lan_rStr9 = "输入错误，是否重新输入"

            Lan_rStr2016011_001 = "已开启"
            Lan_rStr2016011_002 = "已关闭"
            Lan_rStr2016011_003 = "是否要清除?"
            Lan_rStr2016011_004 = "是否要清除?"

            Lan_rStr20190317_Rokid_001 = "已重置, 请至若琪APP选择设备"

            Lan_rStr_AI_001 = "A.I离线语音控制.你可以呼叫唤醒词.听到应答后.再说控制指令:"

        Else
            ' Most English messages carry leading and trailing spaces as part of the value.
            ' Anything that joins them with other text gets that spacing built in, and a caller
            ' that trims them removes it.
            Lan_rStr1 = " Wrong password "
            Lan_rStr10 = " Product S/N error, Program will be closed "
            ' If these are joined as Lan_rStr11 & name & Lan_rStr12, the padding gives " File
            ' a.tab  Not found ". There are two spaces before "Not" because both values are
            ' padded.
            Lan_rStr11 = " File "
            Lan_rStr12 = " Not found "
            Lan_rStr13 = " Do not use special-character ie:@#$|;$@/)\(, Try again Please "
            Lan_rStr14 = " Name exist, Please try another "
            Lan_rStr15 = " Are You make sure to delete this button?    "
            Lan_rStr16 = " New button? "
            Lan_rStr17 = " Don't blanked out "
            Lan_rStr18 = " Please changed this name "
            Lan_rStr19 = " class.tab File not found, Program will be closed and reinstall this system Please! "
            Lan_rStr2 = " Email format error "
            Lan_rStr20 = " incSubClass.tab File not found, Program will be closed and reinstall this system Please! "
            Lan_rStr21 = " Are You make sure to modify this button?   "
            Lan_rStr22 = " Are You make sure to delete this button?   "
            Lan_rStr23 = " Don't blanked out "
            Lan_rStr24 = " Please Check ComPort Setting!! "
            Lan_rStr25 = " .irc File not found "
            Lan_rStr26 = " File saving fail, Please check .TAB file format. "
            Lan_rStr27 = " Can't crossing modules! "
            Lan_rStr28 = " Saved."
            Lan_rStr29 = " Password inconsistent! "
            Lan_rStr3 = " Opened already "
            Lan_rStr30 = " No any device linking now, Please check Your device and driving program! "
            Lan_rStr31 = " Detect device: "
            Lan_rStr32 = " Connect error, Please reset com port "
            Lan_rStr33 = " Please remove IR-Saver if exist and Select COMM-Port number(1~256) "
            Lan_rStr34 = " Delay 0.0~1800.0 sec "
            ' Unlike its Chinese counterparts, the English Lan_rStr35 text has no trailing space.
            Lan_rStr35 = " Set delay time to next shoot"
            Lan_rStr36 = " Add Title "
            Lan_rStr37 = " Searching!! "
            Lan_rStr38 = " Got IR-Saver Port Numer = "
            Lan_rStr39 = " Please select COMM-Port number(1~256) "
            Lan_rStr4 = " Missing major file, Reinstall system Please "
            Lan_rStr40 = " Saver Com Port setting? "
            Lan_rStr41 = " Please check IR-Saver and Com port number "
            Lan_rStr42 = "Wait IR"
            Lan_rStr43 = " Please close editor window first! "
            Lan_rStr44 = " Please prepare IR-Saver and Remote controller "
            Lan_rStr45 = " START "
            Lan_rStr46 = " STOP "
            Lan_rStr47 = " Out of screen range "
            Lan_rStr48 = " File saving fail "
            Lan_rStr49 = " New device "
            Lan_rStr5 = " Missing major file, Reinstall system Please "
            Lan_rStr50 = " New location "
            Lan_rStr51 = " No data in file, Please going to edit mode "
            Lan_rStr52 = " Description "
            Lan_rStr53 = " Unable to send new data file into Terminal "
            Lan_rStr54 = " Unzip file complete! "
            Lan_rStr55 = " Please check network setting "
            Lan_rStr56 = " Close "
            Lan_rStr57 = "Please Select One Z-Wave Device"
            Lan_rStr58 = "Please Set Trigger Value"
            Lan_rStr59 = "@ Dog does not exist"
            Lan_rStr60 = "Please confirm ZWave controller is plugged in"
            Lan_rStr61 = "Please close the Device Manager Window"
            Lan_rStr6 = "   Style , Program will be closed "
            Lan_rStr7 = " Please keyin PSN(Product Serial Number) "
            Lan_rStr8 = " PSN(Product Serial Number) "
            Lan_rStr9 = " Input fail, Try again? "

            ' These four are short state and confirmation labels. The English pair _003/_004 is
            ' identical, just as in the Chinese sets.
            Lan_rStr2016011_001 = "Turn On"
            Lan_rStr2016011_002 = "Turn Off"
            Lan_rStr2016011_003 = "Clear?"
            Lan_rStr2016011_004 = "Clear?"

            Lan_rStr20190317_Rokid_001 = "Reset Successfully"

            ' The English prompt ends with a colon, as the Chinese versions do.
            Lan_rStr_AI_001 = "A. I voice control, You can call the Keyword. After hearing the answer. Then say the control command:"

        End If
        ' Persists the current code as a string value named Language under the current user's
        ' Setting key. Registry.SetValue creates the key path if it does not exist yet. The raw
        ' MyLangSetting is written, so an unrecognised code is saved as is even though English
        ' text was loaded for it.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CalneNix\Setting", "Language", MyLangSetting)

    End Sub
    ''' <summary>
    ''' Pushes the chosen language onto live controls. For each UI object it opens a With block and
    ''' sets Text, HeaderText or OnText/OffText, some button Tags, and the language radio buttons.
    ''' The outer If handles "CHT", and its Else holds a second If for "CHS" whose Else is English,
    ''' which behaves like an ElseIf chain. It reads none of the Lan_rStr fields, so control
    ''' captions and message strings only match when both subs have run for the same setting.
    ''' </summary>
    Sub MyFormLanguage()
        ' Each control assignment is its own statement. If a control or UI object cannot be
        ' reached, that assignment is skipped and the next one still runs, so one unreachable
        ' control keeps its old caption without stopping the language switch.
        On Error Resume Next

        ' In the traditional-Chinese branch most captions are plain literals. The few that go
        ' through ToUpper come back unchanged, because Chinese characters have no case.
        If MyLangSetting = "CHT" Then

            ' On the push-history screen only the two clearing buttons get captions.
            With fmPushNotiHistory
                .tsBtnRemoveAllUserNoti.Text = "清除所有推撥用戶"
                .btnClearPushLog.Text = "清除所有推播記錄"
            End With

            ' The main screen gets its menu and label captions, the three system-action buttons,
            ' the shortcut buttons and the language radio buttons.
            With fmMain1
                .lblRemoteControl.Text = "網路連線"
                .lblClose.Text = "關閉"
                .lblRokid2.Text = "若琪"

                .btnShortcut.Text = "連結"

                .UseSaver2.Text = "錄碼器"
                .CCTV.Text = "戶聯網"
                .btnAtDog.Text = "@Com"
                .BtnSchedule.Text = "排程"
                .CPUlbl.Text = "裝置設定"
                .DropDownOption.Text = "選項"
                .lblSound2.Text = "音效"
                .lblChangePW.Text = "密碼設定"

                .lblKeySN2.Text = "註冊"

                .FunctionKeySettingToolStripMenuItem2.Text = "快速鍵"
                .lblLanguage.Text = "語言"
                .lblShortcut.Text = "捷徑"

                'UI Language
                .btnShutdown.Text = "電腦關機"
                .btnRestart.Text = "電腦重啟"
                .btnLogOff.Text = "電腦登出"
                ' Each system-action button's Tag gets the same uppercase English word in all
                ' three branches: "SHUTDOWN", "RESTART" and "LOG OFF". Only Text follows the
                ' language, so code that compares Tags sees the same value whichever language is
                ' shown.
                .btnShutdown.Tag = "Shutdown".ToUpper
                .btnRestart.Tag = "Restart".ToUpper
                .btnLogOff.Tag = "Log Off".ToUpper

                .btnExitShortcut.Text = "離開"
                .btnRunShortcut.Text = "啟動程式"
                .btnDelShortcut.Text = "刪除捷徑"
                .btnAddShortcut.Text = "新增捷徑"

                ' Exactly one of the three language radio buttons is checked in each branch,
                ' matching the branch taken. In the English branch rdEn is checked for any code
                ' other than "CHT" and "CHS".
                .rdCHT.Checked = True
                .rdCHS.Checked = False
                .rdEn.Checked = False

                .btnAddLeftButton2.Text = "新增分類按鍵"
                .btnAddRightButton2.Text = "新增功能按鍵"
                .btnSpeechRecognition.Text = "語音控制"
                .btnEnableSR.Text = "啟用"

                .SettingToolStripMenuItem.Text = "設定"

                .lblPushNotification2.Text = "行動通報"

                .lblOut.Text = "外出"
                .lblSLEEP.Text = "睡眠"
                .lblLEISURE.Text = "休閒"
                .lblHotKeyTitle.Text = "快速鍵"
                'UI Language
            End With

            ' Four captions on this screen. The English branch uppercases them and the Chinese
            ' branches do not.
            With fmCCTV
                .EnterUrl.Text = "確定"
                .ClosePanel.Text = "關閉"
                .SaveUrlBtn.Text = "儲存網址"
                .DelUrlBtn.Text = "刪除網址"
            End With

            'UI Language
            With fmModuleManager1
                ' The device-manager screen gets button captions and grid column header texts.
                ' Because HeaderText is set directly on the columns, headers switch language in
                ' place.
                .btnAddNode.Text = "新增裝置"
                .btnSetDevice.Text = "更新裝置"
                .btnExcludeNode.Text = "移除裝置"
                .btnResetController.Text = "重置Z-Wave"
                .btnExport.Text = "匯出清單"
                .btnExportIR.Text = "匯出清單"
                .btnSetNodeOn.Text = "開啟"
                .btnSetNodeOff.Text = "關閉"
                .btnUpdateNet.Text = "更新網路"
                .btnSetNodeStatus.Text = "設定"
                .btnGetNodeStatus.Text = "取得狀態"
                .Label12.Text = "裝置管理"
                .ColId_Z2.HeaderText = "編號"
                ' The SN header is the same Latin abbreviation in every branch.
                .ColSN_Z2.HeaderText = "SN"
                .ColName_Z2.HeaderText = "名稱"
                .ColLocation_Z2.HeaderText = "位置"
                .ColStatus_Z2.HeaderText = "狀態"
                .ColManuZ2.HeaderText = "製造商"
                .ColIcon.HeaderText = ""
            End With
            'UI Language

            With frmSch
                ' The schedule screen gets its captions here, plus the Tags of its own three
                ' system-action buttons.
                .lblClickRightButton.Text = "點擊主頁右側按鈕"
                .btnAddItem.Text = "新增"
                .btnClose.Text = "關閉"
                ' "刪除".ToUpper returns "刪除" unchanged, so in the Chinese branches these ToUpper
                ' calls have no visible effect. They only change Latin text.
                .btnDelSchIte.Text = "刪除".ToUpper
                .btnLogOff.Text = "登出".ToUpper
                .btnRestart.Text = "重新啟動".ToUpper
                .btnShutdown.Text = "關機".ToUpper
                ' The schedule screen's system-action buttons receive the same uppercase English
                ' Tags as the main screen's buttons.
                .btnShutdown.Tag = "Shutdown".ToUpper
                .btnRestart.Tag = "Restart".ToUpper
                .btnLogOff.Tag = "Log Off".ToUpper
                .btnSaveSchItems.Text = "儲存"
                .rdEveryDay.Text = "每日".ToUpper
                .rdEveryHour.Text = "每小時".ToUpper
                .rdEveryWeek.Text = "每週".ToUpper
                .rdSomeday.Text = "特定日期".ToUpper
                .lblMove.Text = "排程"
            End With

            ' The password-change dialog gets six literal captions with no casing change.
            With fmChangePW
                'UI Language
                .btnCancel.Text = "取消"
                .btnOK.Text = "確認"
                .lblTitle.Text = "密碼更新"
                .lblConfirmPassword.Text = "新密碼確認"
                .lblOldPassword.Text = "舊密碼"
                .lblNewPassword.Text = "新密碼"
                'UI Language
            End With

            ' The function-key dialog gets its captions; lblOK and lblCancel are labels whose Text
            ' acts as the button wording.
            With fmFunctionKeySetting
                'UI
                .Label1.Text = "功能鍵"
                .lblOK.Text = "確定"
                ' txtType has its Text replaced every time this sub runs, so any text it held
                ' before is overwritten with the caption for the chosen language.
                .txtType.Text = "組合鍵"
                .lblCancel.Text = "取消"
                .lblWakeUp.Text = "喚醒"
                'UI
            End With

            ' The registration screen gets labels, buttons and tab page titles. In this branch,
            ' Label14 and Label20 share one caption.
            With KEYSN
                'UI Language
                .Label12.Text = "註冊"
                .TabPage4.Text = "註冊"
                .Button5.Text = "手動註冊"
                .Button4.Text = "移除註冊"
                .Label22.Text = "註冊序號"
                .Button3.Text = "網路註冊"
                .Label20.Text = "產品序號"
                .Label19.Text = "EMail"
                .Label18.Text = "姓名"
                .Label16.Text = "顧客資訊"
                .TabPage5.Text = "供應商"
                .TabPage2.Text = "序號"
                .Label14.Text = "產品序號"
                .Label1.Text = "註冊序號"
                'UI Language
            End With

            ' The button editor is reached through fmMain1's m_fmButtonEdit member. If that member
            ' is Nothing, every assignment in the block raises and is skipped, and the editor
            ' keeps its previous language.
            With fmMain1.m_fmButtonEdit
                'UI Language
                .EditAlignBottomButton.Text = "靠下"
                .EditAlignTopButton.Text = "靠上"
                .EditAlignRightButton.Text = "靠右"
                .EditAlignLeftButton.Text = "靠左"
                .btnListItemUp.Text = "上移"
                .btnListItemDown.Text = "下移"
                .EditTestShootButton.Text = "測試"
                .EditSaveButton.Text = "存檔"
                .lblExit.Text = "離開"
                .btnButtonEditBG.Text = "背景"
                .btnButtonDelete.Text = "刪除"
                .btnButtonEditTitle.Text = "標題"
                .EditAddButton.Text = "新增項目"
                .EditDelButton.Text = "刪除項目"
                ' Label3 and Label4 get different Chinese texts here, whereas the English branch
                ' gives both the same phrase.
                .Label3.Text = "觸發條件"
                .ckNVREnable.Text = "啟用"
                .ckZDisplay.Text = "啟用"
                .TabPage1.Text = "按鍵"
                .TabPage2.Text = "控制"
                .TabPage3.Text = "傳感器"
                .TabPage4.Text = "狀態"
                .lblDesc.Text = "描述"
                .Label4.Text = "設定觸發條件"
                .Label7.Text = "狀態"
                .lblPW.Text = "按鈕密碼"
                ' OnText and OffText are the captions the three toggles show in their two states.
                ' Each branch sets both states for all three toggles.
                .tsLeisure.OnText = "開"
                .tsSleep.OnText = "開"
                .tsOut.OnText = "開"
                .tsLeisure.OffText = "關"
                .tsSleep.OffText = "關"
                .tsOut.OffText = "關"
                .lblSleep.Text = "睡眠"
                .lblOut.Text = "外出"
                .lblLeisure.Text = "休閒"
                .lblValue.Text = "數值"
                .lblStatusDesc.Text = "描述"
                .TabPageNVR.Text = "NVR"

                ' The voice-control tab gets its own caption, two label captions and a long hint.
                .tabVoiceControl.Text = "語音控制"
                .lblControlWord.Text = "控制詞"
                .lblWord.Text = "名稱"
                ' The hint contains a spoken command phrase written in simplified Chinese. The
                ' English branch embeds the same phrase inside its English sentence.
                .lblRokidHint.Text = "若要更新若琪語音設備,離開設定後,你可以對若琪说:搜索智能设备"
                .EditTriggerEnable.Text = "啟用"
                'UI Language

            End With

            ' The category-button editor gets its captions here. ckIsHome's Text is set but its
            ' checked state is left alone.
            With fmLeftButtonEdit
                'UI Language
                .ckIsHome.Text = "首頁"
                .btnLeftButtonEditBG.Text = "背景"
                .btnLeftButtonDelete.Text = "刪除"
                .btnLeftButtonEditTitle.Text = "標題"
                .lblExit.Text = "離開"
                .EditSaveButton.Text = "存檔"
                'UI Language
            End With

            ' The watchdog-style editor gets its captions here. Its group box title carries the
            ' delay unit in seconds as text.
            With fmDogEdit
                'UI Language
                .ckEnableDog.Text = "開啟"
                .gpDelayTime.Text = "延遲警報時間(秒)"
                .EditSaveButton.Text = "存檔"
                .lblExit.Text = "離開"
                .ckDogAutoAlarm.Text = "自動警报".ToUpper
                'UI Language
            End With

            ' The connection dialog gets its captions here. The final .Text in this block sets the
            ' caption of AskP2PAccountSettings itself, not of a child control.
            With AskP2PAccountSettings
                .MaterialLabel1.Text = "輸入一個名稱,方便識別"
                .btnCancel.Text = "取消"
                .btnOK.Text = "確定"
                .btnGoToReg.Text = "前往並完成軟體註冊"
                .MaterialLabel3.Text = "請使用LiveCenter APP掃描QR Code"
                .Text = "網路連線資訊"
            End With

            ' The naming dialog gets its captions here. As above, .Text is the dialog's own
            ' caption.
            With AskHomeIDName
                'UI Language
                .MaterialLabel1.Text = "輸入一個名稱,方便識別"
                .btnCancel.Text = "取消"
                .btnOK.Text = "確定"
                .Text = "名稱設定"
                'UI Language
            End With
        Else
            ' This nested If is reached only when the code is not "CHT". "CHS" selects simplified
            ' Chinese, and everything else falls to the English Else below.
            If MyLangSetting = "CHS" Then
                ' Simplified-Chinese captions for the push-history screen.
                With fmPushNotiHistory
                    .tsBtnRemoveAllUserNoti.Text = "清除所有推送用户"
                    .btnClearPushLog.Text = "清除所有推送记录"
                End With

                With fmMain1
                    ' The main screen's captions are set in the same order as the traditional
                    ' branch, with simplified characters.
                    .lblRemoteControl.Text = "网路连线"
                    .lblClose.Text = "关闭"
                    .lblRokid2.Text = "若琪"


                    .btnShortcut.Text = "连结"

                    .UseSaver2.Text = "录码器"
                    .CCTV.Text = "户联网"
                    .btnAtDog.Text = "@Com"
                    .BtnSchedule.Text = "排程"
                    .CPUlbl.Text = "装置设定"
                    .DropDownOption.Text = "选项"
                    .lblSound2.Text = "音效"
                    .lblChangePW.Text = "密码设定"

                    .lblKeySN2.Text = "注册"

                    .FunctionKeySettingToolStripMenuItem2.Text = "快速键"
                    .lblLanguage.Text = "语言"
                    .lblShortcut.Text = "捷径"

                    'UI Language
                    .btnShutdown.Text = "电脑关机"
                    .btnRestart.Text = "电脑重启"
                    .btnLogOff.Text = "电脑登出"
                    .btnShutdown.Tag = "Shutdown".ToUpper
                    .btnRestart.Tag = "Restart".ToUpper
                    .btnLogOff.Tag = "Log Off".ToUpper

                    .btnExitShortcut.Text = "离开"
                    .btnRunShortcut.Text = "启动程式"
                    .btnDelShortcut.Text = "删除捷径"
                    .btnAddShortcut.Text = "新增捷径"

                    ' Here rdCHS becomes the only checked language radio button.
                    .rdCHT.Checked = False
                    .rdCHS.Checked = True
                    .rdEn.Checked = False

                    .btnAddLeftButton2.Text = "新增分类按键"
                    .btnAddRightButton2.Text = "新增功能按键"
                    .btnSpeechRecognition.Text = "语音控制"
                    .btnEnableSR.Text = "启用"

                    .SettingToolStripMenuItem.Text = "设定"

                    .lblPushNotification2.Text = "行动通报"

                    .lblOut.Text = "外出"
                    .lblSLEEP.Text = "睡眠"
                    .lblLEISURE.Text = "休闲"
                    .lblHotKeyTitle.Text = "快速键"
                    'UI Language
                End With
                With fmCCTV
                    .EnterUrl.Text = "确定"
                    .ClosePanel.Text = "关闭"
                    .SaveUrlBtn.Text = "储存网址"
                    .DelUrlBtn.Text = "删除网址"
                End With
                'UI Language
                With fmModuleManager1
                    ' The device-manager captions and column headers use simplified characters.
                    ' Some wordings differ from the traditional set, so the two sets are not
                    ' simple character conversions of each other.
                    .btnAddNode.Text = "新增装置"
                    .btnSetDevice.Text = "更新群组"
                    .btnExcludeNode.Text = "移除装置"
                    .btnResetController.Text = "重置Z-Wave"
                    .btnExport.Text = "汇出清单"
                    .btnExportIR.Text = "汇出清单"
                    .btnSetNodeOn.Text = "开启"
                    .btnSetNodeOff.Text = "关闭"
                    .btnUpdateNet.Text = "更新网路"
                    .btnSetNodeStatus.Text = "设定"
                    .btnGetNodeStatus.Text = "取得状态"
                    .Label12.Text = "装置管理"
                    .ColId_Z2.HeaderText = "装置编号"
                    .ColSN_Z2.HeaderText = "SN"
                    .ColName_Z2.HeaderText = "名称"
                    .ColLocation_Z2.HeaderText = "位置"
                    .ColStatus_Z2.HeaderText = "状态"
                    .ColManuZ2.HeaderText = "制造商"
                    .ColIcon.HeaderText = ""
                End With
                'UI Language
                With frmSch
                    ' This block sets schedule captions only; the system-action buttons' Tag
                    ' values are not touched here.
                    .lblClickRightButton.Text = "点击主页右侧按钮"
                    .btnAddItem.Text = "新增"
                    .btnClose.Text = "关闭"
                    .btnDelSchIte.Text = "删除".ToUpper
                    .btnLogOff.Text = "登出".ToUpper
                    .btnRestart.Text = "重新启动".ToUpper
                    .btnShutdown.Text = "关机".ToUpper
                    .btnSaveSchItems.Text = "储存"
                    .rdEveryDay.Text = "每日".ToUpper
                    .rdEveryHour.Text = "每小时".ToUpper
                    .rdEveryWeek.Text = "每周".ToUpper
                    .rdSomeday.Text = "特定日期".ToUpper
                    .lblMove.Text = "排程"
                End With
                'UI Language
                With fmChangePW
                    'UI Language
                    .btnCancel.Text = "取消"
                    .btnOK.Text = "确认"
                    .lblTitle.Text = "密码更新"
                    .lblConfirmPassword.Text = "新密码确认"
                    .lblOldPassword.Text = "旧密码"
                    .lblNewPassword.Text = "新密码"
                    'UI Language
                End With
                'UI Language
                With fmFunctionKeySetting
                    ' Function-key captions; txtType's Text is overwritten here as well.
                    .Label1.Text = "功能键"
                    .lblOK.Text = "确定"
                    .txtType.Text = "组合键"
                    .lblCancel.Text = "取消"
                    .lblWakeUp.Text = "唤醒"
                    'UI
                End With

                ' The registration screen uses the same controls as the traditional branch, with
                ' simplified text.
                With KEYSN
                    'UI Language
                    .Label12.Text = "注册"
                    .TabPage4.Text = "注册"
                    .Button5.Text = "手动注册"
                    .Button4.Text = "移除注册"
                    .Label22.Text = "注册序号"
                    .Button3.Text = "网路注册"
                    .Label20.Text = "产品序号"
                    .Label19.Text = "EMail"
                    .Label18.Text = "姓名"
                    .Label16.Text = "顾客资讯"
                    .TabPage5.Text = "供应商"
                    .TabPage2.Text = "序号"
                    .Label14.Text = "产品序号"
                    .Label1.Text = "注册序号"
                    'UI Language
                End With
                'UI Language
                With fmMain1.m_fmButtonEdit
                    ' This block also goes through fmMain1.m_fmButtonEdit, so the same rule
                    ' applies: a Nothing member makes each line in the block fail and be skipped.
                    .EditAlignBottomButton.Text = "靠下"
                    .EditAlignTopButton.Text = "靠上"
                    .EditAlignRightButton.Text = "靠右"
                    .EditAlignLeftButton.Text = "靠左"
                    .btnListItemUp.Text = "上移"
                    .btnListItemDown.Text = "下移"
                    .EditTestShootButton.Text = "测试"
                    .EditSaveButton.Text = "存档"
                    .lblExit.Text = "离开"
                    .btnButtonEditBG.Text = "背景"
                    .btnButtonDelete.Text = "删除"
                    .btnButtonEditTitle.Text = "标题"
                    .EditAddButton.Text = "新增项目"
                    .EditDelButton.Text = "删除项目"
                    .Label3.Text = "触发条件"
                    .ckNVREnable.Text = "启用"
                    .ckZDisplay.Text = "启用"
                    .TabPage1.Text = "按键"
                    .TabPage2.Text = "控制"
                    .TabPage3.Text = "传感器"
                    .TabPage4.Text = "状态"
                    .lblDesc.Text = "描述"
                    .Label4.Text = "设定触发条件"
                    .Label7.Text = "状态"
                    .lblPW.Text = "按钮密码"
                    ' The toggle state captions are set for all three toggles, on and off.
                    .tsLeisure.OnText = "开"
                    .tsSleep.OnText = "开"
                    .tsOut.OnText = "开"
                    .tsLeisure.OffText = "关"
                    .tsSleep.OffText = "关"
                    .tsOut.OffText = "关"
                    .lblSleep.Text = "睡眠"
                    .lblOut.Text = "外出"
                    .lblLeisure.Text = "休闲"
                    .lblValue.Text = "数值"
                    .lblStatusDesc.Text = "描述"
                    .TabPageNVR.Text = "NVR"

                    .tabVoiceControl.Text = "语音控制"
                    .lblControlWord.Text = "控制词"
                    .lblWord.Text = "名称"
                    ' A simplified-Chinese hint carrying the same command phrase as the other
                    ' branches.
                    .lblRokidHint.Text = "若要更新若琪语音设备,离开设定后,你可以对若琪说:搜索智能设备"

                    .EditTriggerEnable.Text = "启用"
                    'UI Language

                End With

                ' Category-button editor captions in simplified Chinese.
                With fmLeftButtonEdit
                    'UI Language
                    .ckIsHome.Text = "首页"
                    .btnLeftButtonEditBG.Text = "背景"
                    .btnLeftButtonDelete.Text = "删除"
                    .btnLeftButtonEditTitle.Text = "标题"
                    .lblExit.Text = "离开"
                    .EditSaveButton.Text = "存档"
                    'UI Language
                End With

                ' Watchdog editor captions, with the delay unit given as seconds in the group
                ' title.
                With fmDogEdit
                    'UI Language
                    .ckEnableDog.Text = "开启"
                    .gpDelayTime.Text = "延迟警报时间(秒)"
                    .EditSaveButton.Text = "存档"
                    .lblExit.Text = "离开"
                    .ckDogAutoAlarm.Text = "自动警报".ToUpper
                    'UI Language
                End With

                ' Connection dialog captions, including its own window caption through .Text.
                With AskP2PAccountSettings
                    .MaterialLabel1.Text = "输入一个名称,方便识别"
                    .btnCancel.Text = "取消"
                    .btnOK.Text = "确定"
                    .btnGoToReg.Text = "前往并完成软体注册"
                    .MaterialLabel3.Text = "请使用LiveCenter APP扫描QR Code"
                    .Text = "网路连线资讯"
                End With

                ' Naming dialog captions and its own caption.
                With AskHomeIDName
                    .MaterialLabel1.Text = "输入一个名称,方便识别"
                    .btnCancel.Text = "取消"
                    .btnOK.Text = "确定"
                    .Text = "输入名称"
                End With
            Else
                ' The English branch runs for every code except "CHT" and "CHS", and uppercases
                ' most captions through ToUpper.
                With fmPushNotiHistory
                    .tsBtnRemoveAllUserNoti.Text = "Clear All Users".ToUpper
                    .btnClearPushLog.Text = "Clear History".ToUpper
                End With

                ' ToUpper uses the current culture's casing rules. "Push Notification".ToUpper
                ' gives "PUSH NOTIFICATION", while literals already in capitals, such as "OUT",
                ' are assigned unchanged.
                With fmMain1
                    .lblRemoteControl.Text = "Internet".ToUpper
                    .lblClose.Text = "CLOSE".ToUpper
                    .lblRokid2.Text = "Rokid"
                    .btnShortcut.Text = "LINK".ToUpper
                    .UseSaver2.Text = "SAVER".ToUpper


                    .CCTV.Text = "H.O.T".ToUpper


                    ' "@Com" is identical in all three branches and is never uppercased.
                    .btnAtDog.Text = "@Com"
                    .BtnSchedule.Text = "SCHEDULE".ToUpper
                    .CPUlbl.Text = "MODULE".ToUpper
                    .DropDownOption.Text = "OPTIONS".ToUpper
                    .lblSound2.Text = "SOUND".ToUpper
                    .lblChangePW.Text = "PASSWORD".ToUpper

                    .lblKeySN2.Text = "Register".ToUpper

                    .FunctionKeySettingToolStripMenuItem2.Text = "Function Key".ToUpper
                    .lblLanguage.Text = "Language".ToUpper
                    .lblShortcut.Text = "LINK".ToUpper
                    ' Text and Tag end up equal here ("SHUTDOWN", "RESTART", "LOG OFF"). Only the
                    ' Chinese branches make them differ.
                    .btnShutdown.Text = "Shutdown".ToUpper
                    .btnRestart.Text = "Restart".ToUpper
                    .btnLogOff.Text = "Log Off".ToUpper
                    .btnShutdown.Tag = "Shutdown".ToUpper
                    .btnRestart.Tag = "Restart".ToUpper
                    .btnLogOff.Tag = "Log Off".ToUpper
                    .btnExitShortcut.Text = "Close".ToUpper
                    .btnRunShortcut.Text = "Run".ToUpper
                    .btnDelShortcut.Text = "Delete".ToUpper
                    .btnAddShortcut.Text = "Add".ToUpper
                    ' Here rdEn is the only checked language radio button.
                    .rdCHT.Checked = False
                    .rdCHS.Checked = False
                    .rdEn.Checked = True
                    .btnAddLeftButton2.Text = "Insert Category Button".ToUpper
                    .btnAddRightButton2.Text = "Insert Function Button".ToUpper
                    .btnSpeechRecognition.Text = "Speech Recognition".ToUpper
                    .btnEnableSR.Text = "Enable".ToUpper
                    .SettingToolStripMenuItem.Text = "Setting".ToUpper
                    .lblPushNotification2.Text = "Push Notification".ToUpper
                    .lblOut.Text = "OUT"
                    .lblSLEEP.Text = "SLEEP"
                    .lblLEISURE.Text = "LEISURE"
                    .lblHotKeyTitle.Text = "HOTKEY"
                End With

                ' The four browser-panel captions are uppercased: "Save Url" becomes "SAVE URL".
                With fmCCTV
                    .EnterUrl.Text = "Enter".ToUpper
                    .ClosePanel.Text = "Close".ToUpper
                    .SaveUrlBtn.Text = "Save Url".ToUpper
                    .DelUrlBtn.Text = "Del Url".ToUpper
                End With

                'UI Language
                With fmModuleManager1
                    ' Unlike the main screen, this screen's English captions stay in mixed case
                    ' without ToUpper.
                    .btnAddNode.Text = "Include Device"
                    .btnSetDevice.Text = "Set Device"
                    .btnExcludeNode.Text = "Exclude Device"
                    .btnResetController.Text = "Reset Controller"
                    .btnExport.Text = "Export"
                    .btnExportIR.Text = "Export"
                    .btnSetNodeOn.Text = "On"
                    .btnSetNodeOff.Text = "Off"
                    .btnUpdateNet.Text = "Update Network"
                    .btnSetNodeStatus.Text = "Set Value"
                    .btnGetNodeStatus.Text = "Get Status"
                    .Label12.Text = "Module Manager"

                    .ColId_Z2.HeaderText = "Id"
                    .ColSN_Z2.HeaderText = "SN"
                    .ColName_Z2.HeaderText = "Name"
                    .ColLocation_Z2.HeaderText = "Location"
                    .ColStatus_Z2.HeaderText = "Status"
                    .ColManuZ2.HeaderText = "Manufacturer"
                    .ColIcon.HeaderText = ""
                End With

                ' The schedule screen gets captions only; the Tags are not set in this block.
                With frmSch
                    .lblClickRightButton.Text = "Click Function Button".ToUpper
                    .btnAddItem.Text = "Add".ToUpper
                    .btnClose.Text = "CLOSE".ToUpper
                    .btnDelSchIte.Text = "DELETE".ToUpper
                    ' "Log OFF".ToUpper gives "LOG OFF", the same string the main screen uses as a
                    ' Tag.
                    .btnLogOff.Text = "Log OFF".ToUpper
                    .btnRestart.Text = "Restart".ToUpper
                    .btnShutdown.Text = "Shutdown".ToUpper
                    .btnSaveSchItems.Text = "SAVE".ToUpper
                    .rdEveryDay.Text = "Every Day".ToUpper
                    .rdEveryHour.Text = "Every Hour".ToUpper
                    .rdEveryWeek.Text = "Every Week".ToUpper
                    .rdSomeday.Text = "Someday".ToUpper
                    .lblMove.Text = "SCHEDULE".ToUpper
                End With

                With fmChangePW
                    'UI Language
                    .btnCancel.Text = "Cancel"
                    .btnOK.Text = "OK"
                    .lblTitle.Text = "Change Password"
                    .lblConfirmPassword.Text = "Confirm Password"
                    .lblOldPassword.Text = "Old Password"
                    .lblNewPassword.Text = "New Password"
                    'UI Language
                End With

                With fmFunctionKeySetting
                    'UI
                    .Label1.Text = "Function Key"
                    .lblOK.Text = "OK"
                    .txtType.Text = "Key"
                    .lblCancel.Text = "Cancel"
                    .lblWakeUp.Text = "Wake Up"
                    'UI
                End With

                With KEYSN
                    'UI Language
                    .Label12.Text = "Register"
                    ' Only the English branch resizes RichTextBox1, to 582 by 305 pixels. The
                    ' Chinese branches leave its size alone, so switching from English back to
                    ' Chinese keeps this size.
                    .RichTextBox1.Size = New Size(582, 305)
                    .TabPage4.Text = "Register"
                    .Button5.Text = "Install Lic"
                    .Button4.Text = "Uninstall LIC"
                    ' Several registration captions are longer in English than in Chinese, for
                    ' example this license-code label.
                    .Label22.Text = "New License ID Code(LIC):"
                    .Button3.Text = "Get Lic via Internet"
                    .Label20.Text = "Product SN"
                    .Label19.Text = "EMail"
                    .Label18.Text = "Name"
                    .Label16.Text = "Customer Information"
                    .TabPage5.Text = "Provider"
                    .TabPage2.Text = "SN"
                    .Label14.Text = "Product SN"
                    .Label1.Text = "Registry SN"
                    'UI Language
                End With

                ' The button editor's English captions mix styles: action buttons are uppercased,
                ' while tabs and labels stay in mixed case.
                With fmMain1.m_fmButtonEdit
                    'UI Language
                    .EditAlignBottomButton.Text = "Bottom".ToUpper
                    .EditAlignTopButton.Text = "Top".ToUpper
                    .EditAlignRightButton.Text = "Right".ToUpper
                    .EditAlignLeftButton.Text = "Left".ToUpper
                    .btnListItemUp.Text = "Up".ToUpper
                    .btnListItemDown.Text = "Down".ToUpper
                    .EditTestShootButton.Text = "Test".ToUpper
                    .EditSaveButton.Text = "Save".ToUpper
                    .lblExit.Text = "Exit".ToUpper
                    .btnButtonEditBG.Text = "Background".ToUpper
                    .btnButtonDelete.Text = "Delete".ToUpper
                    .btnButtonEditTitle.Text = "Title".ToUpper
                    .EditAddButton.Text = "Add".ToUpper
                    .EditDelButton.Text = "Remove".ToUpper
                    ' Label3 and Label4 both receive "Set Trigger Condition" in English.
                    .Label3.Text = "Set Trigger Condition"
                    .ckNVREnable.Text = "Enable"
                    .ckZDisplay.Text = "Enable"
                    .TabPage1.Text = "Button"
                    .TabPage2.Text = "Control"
                    .TabPage3.Text = "Sensor"
                    .TabPage4.Text = "Status"
                    .lblDesc.Text = "Description"
                    .Label4.Text = "Set Trigger Condition"
                    .Label7.Text = "Status"
                    .lblPW.Text = "Button Password"
                    ' The toggle captions are "On" and "Off" in mixed case, with no ToUpper.
                    .tsLeisure.OnText = "On"
                    .tsSleep.OnText = "On"
                    .tsOut.OnText = "On"
                    .tsLeisure.OffText = "Off"
                    .tsSleep.OffText = "Off"
                    .tsOut.OffText = "Off"
                    .lblSleep.Text = "Sleep"
                    .lblOut.Text = "Out"
                    .lblLeisure.Text = "Leisure"
                    .lblValue.Text = "Value"
                    .lblStatusDesc.Text = "Description"
                    .TabPageNVR.Text = "NVR"

                    .tabVoiceControl.Text = "Voice Control"
                    .lblControlWord.Text = "Control Word"
                    .lblWord.Text = "Name"
                    ' The command phrase stays in simplified Chinese inside the English hint,
                    ' matching the phrase in the Chinese branches.
                    .lblRokidHint.Text = "You can say:搜索智能设备 to update the Rokid device."

                    .EditTriggerEnable.Text = "Enable"
                    'UI Language
                End With

                ' The category-button editor gets uppercased action captions, while ckIsHome stays
                ' "Home".
                With fmLeftButtonEdit
                    'UI Language
                    .ckIsHome.Text = "Home"
                    .btnLeftButtonEditBG.Text = "Background".ToUpper
                    .btnLeftButtonDelete.Text = "Delete".ToUpper
                    .btnLeftButtonEditTitle.Text = "Title".ToUpper
                    .lblExit.Text = "Exit".ToUpper
                    .EditSaveButton.Text = "Save".ToUpper
                    'UI Language
                End With

                ' The watchdog editor sets the same five controls as the Chinese branches, in a
                ' different order. Order does not matter because each is an independent
                ' assignment.
                With fmDogEdit
                    'UI Language
                    .ckEnableDog.Text = "RUN".ToUpper
                    .ckDogAutoAlarm.Text = "Auto Alarm".ToUpper
                    .gpDelayTime.Text = "Delay (sec)".ToUpper
                    .EditSaveButton.Text = "SAVE".ToUpper
                    .lblExit.Text = "Exit".ToUpper
                    'UI Language
                End With

                ' Connection dialog captions in English; the last line sets the dialog's own
                ' caption.
                With AskP2PAccountSettings
                    .MaterialLabel1.Text = "Give a name"
                    .btnCancel.Text = "Cancel"
                    .btnOK.Text = "OK"
                    .btnGoToReg.Text = "Complete software registration"
                    .MaterialLabel3.Text = "Please use the LiveCenter APP to scan the QR Code"
                    .Text = "Connection Infomation"
                End With

                ' Naming dialog captions in English, with "Name" as its own caption.
                With AskHomeIDName
                    .MaterialLabel1.Text = "Give a name"
                    .btnCancel.Text = "Cancel"
                    .btnOK.Text = "OK"
                    .Text = "Name"
                End With

            End If
        End If
        ' This is the same registry write that ends MyLanguage, so running both subs stores the
        ' same value twice with the same result. Under Resume Next a failed write is skipped
        ' without notice, after all the control updates have already been applied.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\CalneNix\Setting", "Language", MyLangSetting)

    End Sub
End Module

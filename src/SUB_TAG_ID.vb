''' <summary>
''' Turns the job posting shown in a Gecko browser control into one ST_JOB_GENERAL record and passes
''' it to SUB_INSERT_JOB_GENERAL. Simple fields are read by element id through
''' FNC_GetElementById_TextContent, and each of the rest goes through an FNC_ helper named after its
''' field, which receives the whole browser. All reads finish before the call, so the record is
''' passed on only when every read succeeds. Any runtime error raised here is routed to
''' SUB_ERROR_CHK instead.
''' </summary>
Module SUB_TAG_ID
    ''' <summary>
    ''' objO must already hold the loaded posting page. The routine does not navigate, wait or check
    ''' which page is shown, and it hands the same browser object to every helper.
    ''' </summary>
    Public Sub SUB_JOB_GENERAL_WRITE(objO As Gecko.GeckoWebBrowser)
        ' Any error raised to this level, including one from any read, jumps to ERR_PROC and
        ' abandons the remaining reads. SUB_INSERT_JOB_GENERAL is then never called, so it never
        ' receives a record with some fields read and others left unread.
        On Error GoTo ERR_PROC

        ' The object initializer evaluates its assignments from top to bottom before
        ' SUB_INSERT_JOB_GENERAL runs, so the page is read in structure order, one helper after
        ' another. A field given an element id string is copied from that element, and every other
        ' field uses its matching FNC_ helper. For example, str求人番号 comes from "ID_kjNo", while
        ' str所在地 comes from FNC_所在地(objO). A field left out of this list stays Nothing in the
        ' record that is passed on.
        SUB_INSERT_JOB_GENERAL(New MD_STRUCTURE.ST_JOB_GENERAL With {
            .str求人番号 = FNC_GetElementById_TextContent(objO, "ID_kjNo"),
            .str受付年月日 = FNC_GetElementById_TextContent(objO, "ID_uktkYmd"),
            .str紹介期限日 = FNC_GetElementById_TextContent(objO, "ID_shkiKigenHi"),
            .str受理安定所 = FNC_GetElementById_TextContent(objO, "ID_juriAtsh"),
            .str求人区分 = FNC_GetElementById_TextContent(objO, "ID_kjKbn"),
            .str就労継続支援Ａ型事業 = FNC_GetElementById_TextContent(objO, "ID_srKeizokuShienAaKata"),
            .strトライアル雇用併用の希望 = FNC_GetElementById_TextContent(objO, "ID_tryKoyoKibo"),
            .str事業所番号 = FNC_GetElementById_TextContent(objO, "ID_jgshNo"),
            .str事業所名_カタカナ = FNC_GetElementById_TextContent(objO, "ID_jgshMeiKana"),
            .str事業所名 = FNC_GetElementById_TextContent(objO, "ID_jgshMei"),
            .str所在地 = FNC_所在地(objO),
            .strホームページ = FNC_ホームページ(objO),
            .str職種 = FNC_GetElementById_TextContent(objO, "ID_sksu"),
            .str仕事内容 = FNC_GetElementById_TextContent(objO, "ID_shigotoNy"),
            .str雇用形態 = FNC_雇用形態(objO),
            .str派遣_請負等 = FNC_派遣_請負等(objO),
            .str雇用期間 = FNC_雇用期間(objO),
            .str就業場所 = FNC_就業場所(objO),
            .strマイカー通勤 = FNC_マイカー通勤(objO),
            .str転勤の可能性 = FNC_転勤の可能性(objO),
            .str年齢 = FNC_年齢(objO),
            .str学歴 = FNC_学歴(objO),
            .str必要な経験等 = FNC_必要な経験等(objO),
            .str必要なＰＣスキル = FNC_GetElementById_TextContent(objO, "ID_hynaPc"),
            .str必要な免許_資格 = FNC_必要な免許_資格(objO),
            .str試用期間 = FNC_試用期間(objO),
            .strａ_ｂ = FNC_GetElementById_TextContent(objO, "ID_chgn"),
            .str基本給_ａ = FNC_基本給_ａ(objO),
            .str定額的に支払われる手当_ｂ = FNC_GetElementById_TextContent(objO, "ID_tgktNiShwrTat"),
            .str固定残業代_ｃ = FNC_固定残業代_ｃ(objO),
            .strその他の手当等付記事項_ｄ = FNC_GetElementById_TextContent(objO, "ID_sntaTatFukiJk"),
            .str月平均労働日数 = FNC_GetElementById_TextContent(objO, "ID_thkinRodoNissu"),
            .str賃金形態等 = FNC_賃金形態等(objO),
            .str通勤手当 = FNC_通勤手当(objO),
            .str賃金締切日 = FNC_賃金締切日(objO),
            .str賃金支払日 = FNC_賃金支払日(objO),
            .str昇給 = FNC_昇給(objO),
            .str賞与 = FNC_賞与(objO),
            .str就業時間 = FNC_就業時間(objO),
            .str時間外労働時間 = FNC_時間外労働時間(objO),
            .str休憩時間 = FNC_GetElementById_TextContent(objO, "ID_kyukeiJn"),
            .str週所定労働日数 = FNC_週所定労働日数(objO),
            .str年間休日数 = FNC_GetElementById_TextContent(objO, "ID_nenkanKjsu"),
            .str休日等 = FNC_休日等(objO),
            .str加入保険等 = FNC_GetElementById_TextContent(objO, "ID_knyHoken"),
            .str企業年金 = FNC_GetElementById_TextContent(objO, "ID_kigyoNenkin"),
            .str退職金共済 = FNC_GetElementById_TextContent(objO, "ID_tskinKsi"),
            .str退職金制度 = FNC_退職金制度(objO),
            .str定年制 = FNC_定年制(objO),
            .str再雇用制度 = FNC_再雇用制度(objO),
            .str勤務延長 = FNC_勤務延長(objO),
            .str入居可能住宅 = FNC_入居可能住宅(objO),
            .str利用可能託児施設 = FNC_利用可能託児施設(objO),
            .str従業員数 = FNC_従業員数(objO),
            .str設立年 = FNC_GetElementById_TextContent(objO, "ID_setsuritsuNen"),
            .str労働組合 = FNC_GetElementById_TextContent(objO, "ID_rodoKumiai"),
            .str資本金 = FNC_GetElementById_TextContent(objO, "ID_shkn"),
            .str事業内容 = FNC_GetElementById_TextContent(objO, "ID_jigyoNy"),
            .str会社の特長 = FNC_GetElementById_TextContent(objO, "ID_kaishaNoTokucho"),
            .str役職_代表者名 = FNC_役職_代表者名(objO),
            .str法人番号 = FNC_GetElementById_TextContent(objO, "ID_hoNinNo"),
            .str就業規則 = FNC_就業規則(objO),
            .str育児休業取得実績 = FNC_GetElementById_TextContent(objO, "ID_ikujiKyugyoStkJisseki"),
            .str介護休業取得実績 = FNC_GetElementById_TextContent(objO, "ID_kaigoKyugyoStkJisseki"),
            .str看護休暇取得実績 = FNC_GetElementById_TextContent(objO, "ID_kangoKyukaStkJisseki"),
            .str外国人雇用実績 = FNC_GetElementById_TextContent(objO, "ID_gkjnKoyoJisseki"),
            .strUIJターン歓迎 = FNC_GetElementById_TextContent(objO, "ID_uIJTurn"),
            .str採用人数 = FNC_採用人数(objO),
            .str選考方法 = FNC_GetElementById_TextContent(objO, "ID_selectHoho"),
            .str選考結果通知 = FNC_選考結果通知(objO),
            .str求職者への通知方法 = FNC_GetElementById_TextContent(objO, "ID_ksshEnoTsuchiHoho"),
            .str選考日時等 = FNC_選考日時等(objO),
            .str選考場所 = FNC_選考場所(objO),
            .str応募書類等 = FNC_応募書類等(objO),
            .str応募書類の返戻 = FNC_GetElementById_TextContent(objO, "ID_obohen"),
            .str選考に関する特記事項 = FNC_GetElementById_TextContent(objO, "ID_selectTkjk"),
            .str担当者 = FNC_担当者(objO),
            .str求人に関する特記事項 = FNC_GetElementById_TextContent(objO, "ID_kjTkjk"),
            .str事業所からのメッセージ = FNC_GetElementById_TextContent(objO, "ID_jgshKaraNoMsg"),
            .str支店_営業所_工場等 = FNC_支店_営業所_工場等(objO),
            .str年商 = FNC_年商(objO),
            .str主要取引先 = FNC_主要取引先(objO),
            .str関連会社 = FNC_関連会社(objO),
            .str職務給制度 = FNC_職務給制度(objO),
            .str復職制度 = FNC_復職制度(objO),
            .str福利厚生の内容 = FNC_GetElementById_TextContent(objO, "ID_fukuriKoseiNoNy"),
            .str研修制度 = FNC_研修制度(objO),
            .str両立支援の内容 = FNC_GetElementById_TextContent(objO, "ID_rrtShienNy"),
            .str事業所に関する特記事項 = FNC_GetElementById_TextContent(objO, "ID_jgshTkjk"),
            .str障害者に実施している合理的配慮の例 = FNC_GetElementById_TextContent(objO, "ID_sgshGoritekiHiry"),
            .str障害者の就労や定着に関するサポート体制 = FNC_GetElementById_TextContent(objO, "ID_sgshaSyugyoTeichaku"),
            .str障害者雇用の担当者からのメッセージ = FNC_GetElementById_TextContent(objO, "ID_sgTtsMsg"),
            .str障害のあるスタッフからのメッセージ = FNC_GetElementById_TextContent(objO, "ID_sgStaffMsg"),
            .str障害者雇用に関するアピールポイント = FNC_GetElementById_TextContent(objO, "ID_sgshaKoyAppt"),
            .str企業在籍型ジョブコーチの有無 = FNC_GetElementById_TextContent(objO, "ID_kigyoZiskKataJobUmu"),
            .strエレベーター = FNC_GetElementById_TextContent(objO, "ID_elevator"),
            .str点字設備 = FNC_GetElementById_TextContent(objO, "ID_tenjiSetsubi"),
            .str階段の手すり = FNC_階段の手すり(objO),
            .strバリアフリー対応トイレ = FNC_GetElementById_TextContent(objO, "ID_barrierFree"),
            .str建物内の車いす移動 = FNC_GetElementById_TextContent(objO, "ID_tatemonoKrmIsuIdo"),
            .str休憩室 = FNC_GetElementById_TextContent(objO, "ID_kyukeiShitsu"),
            .str障害者に配慮したその他の施設_設備等 = FNC_GetElementById_TextContent(objO, "ID_sgshaShstSetsubiTo")
        })

        ' Exit Sub is required so that a successful run does not fall through into the error
        ' handler and report an error that did not happen.
        Exit Sub
' This label is reached only through On Error GoTo, and Err still holds the failing error's number
' and description here.
ERR_PROC:
        ' The error goes to SUB_ERROR_CHK with a source label and the routine name so the report
        ' shows where it came from, and Nothing is passed as the last argument. After
        ' SUB_ERROR_CHK returns, the Sub ends without retrying, so this posting is not passed on.
        Call SUB_ERROR_CHK(" MD_SUB_TAG_ID", "SUB_JOB_GENERAL_WRITE", Err.Number, Err.Description, Nothing)
    End Sub

End Module

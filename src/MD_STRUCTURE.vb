''' <summary>
''' Defines the record type that carries one job posting as plain text, field by field.
''' SUB_JOB_GENERAL_WRITE fills it in a single object initializer and passes it to
''' SUB_INSERT_JOB_GENERAL, so a field added here also needs an assignment there, or it reaches that
''' routine as Nothing.
''' </summary>
Module MD_STRUCTURE
    ''' <summary>
    ''' A Structure is a value type, so each assignment or ByVal pass makes a copy. Every field is a
    ''' String that starts as Nothing, and dates, counts and amounts are kept as text with no
    ''' parsing or range checks.
    ''' </summary>
    Public Structure ST_JOB_GENERAL
        ''' <summary>
        ''' Filled from the element "ID_kjNo". The fields below are assigned in
        ''' SUB_JOB_GENERAL_WRITE in this same order, which keeps the two lists easy to compare line
        ''' by line.
        ''' </summary>
        Public str求人番号 As String
        Public str受付年月日 As String
        Public str紹介期限日 As String
        Public str受理安定所 As String
        Public str求人区分 As String
        Public str就労継続支援Ａ型事業 As String
        Public strトライアル雇用併用の希望 As String
        Public str事業所番号 As String
        Public str事業所名_カタカナ As String
        Public str事業所名 As String
        Public str所在地 As String
        Public strホームページ As String
        Public str職種 As String
        Public str仕事内容 As String
        Public str雇用形態 As String
        Public str派遣_請負等 As String
        Public str雇用期間 As String
        Public str就業場所 As String
        Public strマイカー通勤 As String
        Public str転勤の可能性 As String
        Public str年齢 As String
        Public str学歴 As String
        Public str必要な経験等 As String
        Public str必要なＰＣスキル As String
        Public str必要な免許_資格 As String
        Public str試用期間 As String
        ''' <summary>
        ''' strａ_ｂ gets its own page value from "ID_chgn" rather than being built from str基本給_ａ and
        ''' str定額的に支払われる手当_ｂ, and nothing keeps these fields consistent with each other.
        ''' </summary>
        Public strａ_ｂ As String
        Public str基本給_ａ As String
        Public str定額的に支払われる手当_ｂ As String
        Public str固定残業代_ｃ As String
        Public strその他の手当等付記事項_ｄ As String
        Public str月平均労働日数 As String
        Public str賃金形態等 As String
        Public str通勤手当 As String
        Public str賃金締切日 As String
        Public str賃金支払日 As String
        Public str昇給 As String
        Public str賞与 As String
        Public str就業時間 As String
        Public str時間外労働時間 As String
        Public str休憩時間 As String
        Public str週所定労働日数 As String
        Public str年間休日数 As String
        Public str休日等 As String
        Public str加入保険等 As String
        Public str企業年金 As String
        Public str退職金共済 As String
        Public str退職金制度 As String
        Public str定年制 As String
        Public str再雇用制度 As String
        Public str勤務延長 As String
        Public str入居可能住宅 As String
        Public str利用可能託児施設 As String
        Public str従業員数 As String
        Public str設立年 As String
        Public str労働組合 As String
        Public str資本金 As String
        Public str事業内容 As String
        Public str会社の特長 As String
        Public str役職_代表者名 As String
        Public str法人番号 As String
        Public str就業規則 As String
        Public str育児休業取得実績 As String
        Public str介護休業取得実績 As String
        Public str看護休暇取得実績 As String
        Public str外国人雇用実績 As String
        Public strUIJターン歓迎 As String
        Public str採用人数 As String
        Public str選考方法 As String
        Public str選考結果通知 As String
        Public str求職者への通知方法 As String
        Public str選考日時等 As String
        Public str選考場所 As String
        Public str応募書類等 As String
        Public str応募書類の返戻 As String
        Public str選考に関する特記事項 As String
        Public str担当者 As String
        Public str求人に関する特記事項 As String
        Public str事業所からのメッセージ As String
        Public str支店_営業所_工場等 As String
        Public str年商 As String
        Public str主要取引先 As String
        Public str関連会社 As String
        Public str職務給制度 As String
        Public str復職制度 As String
        Public str福利厚生の内容 As String
        Public str研修制度 As String
        Public str両立支援の内容 As String
        Public str事業所に関する特記事項 As String
        Public str障害者に実施している合理的配慮の例 As String
        Public str障害者の就労や定着に関するサポート体制 As String
        Public str障害者雇用の担当者からのメッセージ As String
        Public str障害のあるスタッフからのメッセージ As String
        Public str障害者雇用に関するアピールポイント As String
        Public str企業在籍型ジョブコーチの有無 As String
        ''' <summary>
        ''' From here to the end, every field except str階段の手すり is read straight from a fixed element
        ''' id. That one field goes through its own helper, FNC_階段の手すり.
        ''' </summary>
        Public strエレベーター As String
        Public str点字設備 As String
        Public str階段の手すり As String
        Public strバリアフリー対応トイレ As String
        Public str建物内の車いす移動 As String
        Public str休憩室 As String
        Public str障害者に配慮したその他の施設_設備等 As String

    End Structure
End Module

''' <summary>
''' Holds a help screen: Init fills the LBox list with topic titles and sets a prompt in sMsg, and a
''' click on a list entry puts that entry's text in sTitle and the matching help text in sMsg. The
''' topic strings in Init and the Case labels in LBox_Click are matched by exact text, so an entry
''' and its label must be changed together, including full-width punctuation. An entry with no
''' matching label gives an empty message. When the form closes, the shared gQA reference is set to
''' Nothing so it no longer points at this form.
''' </summary>
Public Class QA_frm

    ''' <summary>
    ''' Fills the list and resets the prompt, and must run before the list has anything to click.
    ''' The order of the Add calls is the order the topics appear on screen.
    ''' </summary>
    Sub Init()
        sMsg.Text = "左側のリストから選択して下さい。"
        ' Clearing first lets Init be called more than once without listing each topic twice.
        LBox.Items.Clear()

        LBox.Items.Add("ラーニング")
        LBox.Items.Add("基本操作")
        LBox.Items.Add("どこまで使えば良い？")
        LBox.Items.Add("最初にすることは。")
        LBox.Items.Add("製造指図書")
        LBox.Items.Add("納品書")
        LBox.Items.Add("受注一覧表")
        LBox.Items.Add("単価チェック")
        LBox.Items.Add("発注書")
        LBox.Items.Add("受入処理")
        LBox.Items.Add("作業日報入力")
        LBox.Items.Add("請求書発行")
        LBox.Items.Add("売上推移")
        LBox.Items.Add("売上明細")
        LBox.Items.Add("原価集計表")
        LBox.Items.Add("作業集計表")
        LBox.Items.Add("会社マスター")
        LBox.Items.Add("得意先マスター")
        LBox.Items.Add("外注マスター")
        ' Uses a full-width comma, which the Case label in LBox_Click repeats character for
        ' character; a half-width comma here would no longer match.
        LBox.Items.Add("機械、作業者マスター")
     
    End Sub

   
    ''' <summary>
    ''' The handler can also run when nothing is selected. SelectedItem is then Nothing, so no Case
    ''' matches and both the title and the message end up blank.
    ''' </summary>
    Private Sub LBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBox.Click
        ' Starts empty so that any item without a Case branch shows a blank message rather than an
        ' error.
        Dim s As String = ""

        ' Shows the clicked entry itself as the heading, so the title always reads exactly as the
        ' list entry does.
        sTitle.Text = LBox.SelectedItem
        Select Case LBox.SelectedItem
            Case "ラーニング"
                s = " ある程度のでもデータをいれています。" & vbCrLf & _
                    "一連の流れを見ておきましょう。" & vbCrLf & vbCrLf & _
                    "得意先マスター：コードで数字を入れてエンター" & vbCrLf & _
                    "製造指図書：左矢印を押してみましょう。" & vbCrLf & _
                    "納品書：左矢印を押してみましょう。印刷も行いましょう。" & vbCrLf & _
                    "請求書発行：2010年　3月　20日締めで印刷。"

            Case "基本操作"
                s = "キーボードを主に使います。" & vbCrLf & _
                    "エンターキーで次の項目に進みます。" & vbCrLf & _
                    "新規登録:データは消えません。画面がクリアされます。" & vbCrLf & _
                    "保存:データを保存します。"

            Case "どこまで使えば良い？"
                s = " 最も簡単に使うのであれば得意先を登録して納品書発行、請求書発行だけでも" & vbCrLf & _
                    " 利用出来ます。" & vbCrLf & _
                    " 毎月の２０日や月末の締め日ごとの残業から解放されるでしょう。 " & vbCrLf & _
                    " (その時はきちんと家に帰りましょう。)" & vbCrLf & _
                    " 慣れてくれば、製造指図書を発行したり、原価なども利用しましょう。"
            Case "最初にすることは。"
                s = " 得意先を登録しましょう。" & vbCrLf & _
                    "マスターに得意先があります。" & vbCrLf & _
                    "コードから順番に登録して行きます。" & vbCrLf & _
                    "締め日は変更出来ません。" & vbCrLf & _
                    "よく確かめてから入力して下さい。" & vbCrLf & _
                    "単位マスター" & vbCrLf & _
                    "予め登録しておきました。" & vbCrLf & _
                    "必要に応じて追加や変更して下さい。"
            Case "製造指図書"
                s = "顧客から受注した案件を入力して行きます。" & vbCrLf & _
                    "製造指図書を印刷して、現場に回して実働時間などをデータ取りしましょう。" & vbCrLf & _
                    "現場から上がってきた段階で、日報入力打ち込みます。" & vbCrLf & _
                    "データがたまれば原価集計表で" & vbCrLf & _
                    "得意先ごとのチャージを見てみましょう。" & vbCrLf & _
                    "工具や複数の機械を扱った場合、夜間の運転など" & vbCrLf & _
                    "様々な計算方法が有ります。" & vbCrLf & _
                    "シンプルに考えてみましょう。"
            Case "納品書"
                s = "納入日と得意先は必携です。締め日を確認して、請求書を発行するので重要です。" & vbCrLf & _
                    "製番を入力すれば、品名や図番などが表示されます。" & vbCrLf & _
                    "要に応じて、修正や変更を加えます。" & vbCrLf & _
                    "数量で、残数を計算しています。" & vbCrLf & _
                    "製番ごとの受注残数管理をしています。" & vbCrLf & _
                    "受注一覧で、残件を確認することが出来ます。"
            Case "受注一覧表"
                s = "現在受けている仕事の一覧表です。" & vbCrLf & _
                    "受注日で絞り込んだり得意先で絞り込むことが出来ます。" & vbCrLf & _
                    "製番ごとの受注残数管理をしていますので、残件を確認することが出来ます。"
            Case "単価チェック"
                s = "過去の受注の単価履歴を表示します。" & vbCrLf & _
                    "得意先と、図番か品名の一部を入れれば検索してきます。" & vbCrLf & _
                    "リストは、該当する単価を、図番、品名、単価別に表示します。" & vbCrLf & _
                    "明細をダブルクリックすると、その図番の履歴を日付順で表示します。"
            Case "発注書"
                s = "外注に発注書を発行します。" & vbCrLf & _
                    "発注一覧の残件に加算されます。"
            Case "受入処理"
                s = "伝票番号：受入伝票の番号です。" & vbCrLf & _
                    "発注No.:発注書の番号と、発注の行です。" & vbCrLf & vbCrLf & _
                    "例えばそれは、発注番号１３の１行目という入力になります。" & vbCrLf & _
                    "その発注は、製造指図書(製番)が1003と言うことになります。"
            Case "作業日報入力"
                s = "社内での加工の時間を入力します。原価集計表でチャージを計算します。" & vbCrLf & _
                    "製番:製造指図書の製番です。 受注先や、品名、図番などが表示されます。" & vbCrLf & _
                    "作業者：作業した作業者コードです。" & vbCrLf & _
                    "機械:工作機械のコードです。" & vbCrLf & _
                    "段取り：工具の付け替えなどの時間。" & vbCrLf & _
                    "実働：機械が動いている時間" & vbCrLf & _
                    "その他：掃除など" & vbCrLf & _
                    "※時間の扱いには様々な考え方が有ります。NCプログラムの時間や夜間に動かした場合、一人で複数動かした場合など。今回はシンプルなケースですので、うまく応用して下さい。" & vbCrLf & _
                    " 原価集計表でチャージを計算しますので目安として下さい。"

            Case "請求書発行"
                s = "請求書を発行します。" & vbCrLf & _
                    "発行年度:請求書を発行する年、月度。" & vbCrLf & _
                    "締め日：20,25,31等です。月末締めは31と入力して下さい。" & vbCrLf & _
                    "得意先：未入力の場合は、その締め日の請求書が全て発行されます。紙が詰まった場合や再発行の時に、得意先を入れます。"
            Case "売上推移"
                s = "売上の得意先毎、月度毎の推移を表示します。"
            Case "売上明細"
                s = "得意先毎の明細です。"
            Case "原価集計表"
                s = "社内加工時間、外注費より原価を計算します。" & vbCrLf & _
                    "得意先毎と、明細で集計します。" & vbCrLf & vbCrLf & _
                    "※チャージの計算方法" & vbCrLf & _
                    "受注金額から外注を引きます。これを社内金額とします。社内金額を社内加工時間(実働)で割ったものをチャージとしています。チャージ他は、日報入力で入れた実働に段取りやその他の時間を加えています。" & vbCrLf & _
                    " 時間は、高価なマシニングセンターも卓上ボール盤も同じく扱っています。" & vbCrLf & _
                    "あくまでも大まかな目安として捉えて下さい。"
            Case "作業集計表"
                s = "作業者や、工作機械の稼働時間を集計します。"
            Case "会社マスター"
                s = "御社の会社情報を登録します。" & vbCrLf & _
                    "デモバージョンは保存が出来ません。" & vbCrLf & _
                    "会社名：御社の会社名です。納品書や請求書に印字されます。" & vbCrLf & _
                    "〒から：郵便番号、住所、電話などを登録します。" & vbCrLf & _
                    "消費税：税率が変わった場合に変更します。"
            Case "得意先マスター"
                s = "得意先を登録します。" & vbCrLf & _
                    "コード：自動で連番で採番します。任意の番号をとっても結構です。" & vbCrLf & _
                    "ﾌﾘｶﾞﾅ：並び替えなどに使うので３文字ほどあれば良いです。" & vbCrLf & _
                    "名称：納品書や請求書に印刷される正式名です。" & vbCrLf & _
                    "略称：社内帳票に印刷されるので短めにわかりやすく入れてください。" & _
                    "消費税：請求書毎に消費税を計算します。　　　　通常は、外税の四捨五入が多いです。" & _
                    "締め日：必ず入れて下さい。使用途中で変更出来ません。"
            Case "外注マスター"
                s = "外注先を登録します。" & vbCrLf & _
                "コード：自動で連番で採番します。" & vbCrLf & _
                "　　　　任意の番号をとっても結構です。" & vbCrLf & _
                "ﾌﾘｶﾞﾅ：並び替えなどに使うので３文字ほどあれば良いです。" & vbCrLf & _
                "名称：発注書に印刷される正式名です。" & vbCrLf & _
                "略称：社内帳票に印刷されるので短めにわかりやすく入れてください。"
            Case "機械、作業者マスター"
                s = "社内加工での工作機械、作業者、単位のマスターを登録します。" & vbCrLf & _
                "登録する際は、＊の列に入れて下さい。再表示ボタンを押すと並び変わります。"
        End Select
        ' Runs after every click, whether or not a Case matched, so the previous message is always
        ' replaced.
        sMsg.Text = s

    End Sub


    Private Sub QA_frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the global reference once the window is gone, so gQA does not keep pointing at a
        ' closed form.
        gQA = Nothing
    End Sub
End Class

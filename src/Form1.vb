' Holds the equipment-name tables, grouped by category, as form fields, along with flag arrays and
' numeric state, and fills the category pickers when the form loads. Wep2 repeats Wep1 in the same
' order and adds "盾" at index 6, so indices 0 to 5 mean the same category in either weapon picker.
' The four armour-slot combo boxes all share the Arm list, so their indices line up with one
' another. Dispose releases the designer's component container and then hands off to the base
' form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wep1, Wep2 and Arm all start with "なし" at index 0, so a combo box index of 0 selects that
    ''' entry and real categories start at 1.
    ''' </summary>
    Dim Wep1() As String = {"なし", "剣", "斧", "杖", "槍", "弓"} '武器
    Dim Wep2() As String = {"なし", "剣", "斧", "杖", "槍", "弓", "盾"} '武器２
    Dim Arm() As String = {"なし", "全身", "体", "頭", "腕", "足", "ツール", "クヴェル", "その他"} '防具の種類
    Dim Sword() As String = {"木刀", "クリス・アカラベス", "ストーンナイフ", "牙の短剣", "大木刀", "炎のロッド", "獣骨の短剣", "風伯", "雷伯", "獣骨の長剣", "スクリーマー", "炎の剣", "ファイアブランド", "ベオウルフ", "ガラティーン", "カールテン", "ヴァレリアハート", "七星剣", "手製の短剣", "鋼の短剣", "ギュスターヴの剣29", "鋼の長剣", "グスタフの剣", "聖騎士の剣", "ギュスターヴの剣53", "丙子椒林剣"} '剣
    Dim Axs() As String = {"石斧", "フリントアクス", "ハンマーヘッド", "水樹の斧", "バーサーカーの斧", "黒曜石の斧", "ホークウインド", "ゴールデンアクス"} '斧
    Dim Meith() As String = {"若木の杖", "かしの杖", "ひいらぎの杖", "双蛇の杖", "氷晶の杖", "銀環の杖", "砂龍の杖", "ブリムスラーヴス", "リムストックス", "ハードロック"} '杖
    Dim Spire() As String = {"木槍", "灯の槍", "さんごの槍", "古木の槍", "アンテニースピア", "海獣の角", "氷の槍", "金剛石の槍", "ビーストランス", "バブラシュカ", "邪龍ウロボロス", "鋼の槍", "聖騎士の槍"} '槍
    Dim Arrow() As String = {"狩人の弓", "レンジャーボウ", "ピットスパイダー", "静弦の弓", "エルダーボウ", "妖精王のリラ", "藤娘", "のばらの弓", "舞姫", "剛弓", "聖騎士の弓"} '弓
    Dim Shield() As String = {"バックラー", "ハウスの盾", "石片の盾", "騎士の盾", "水鏡", "溶岩の盾", "氷河の盾", "武帝の盾"} '盾
    Dim Shotes() As String = {"レザースーツ", "ヒドラスーツ", "装甲スーツ", "スーツアーマー", "フルアーマー", "フィールドスーツ", "フォートスーツ"} '鎧
    Dim Armor() As String = {"術士服", "革鎧", "毛皮", "パッテドメイル", "ワニ革", "シルクトーガ", "リジットレザー", "施術士のローブ", "炎獣の革", "術戦士の鎧", "プロテクター", "ボーンブレスト", "ワニ革の鎧", "湖水のローブ", "獣骨の鎧", "星くずのローブ", "強化装甲", "石甲の胸当て", "赤の石鎧", "ロブスターメイル", "黒の石鎧", "セラミックメイル", "鉄の胸当て", "ブリガンディ", "シルバーチェイル", "鋼鉄の鎧", "武帝の鎧", "超銅金の鎧"} '鎧
    Dim Head() As String = {"ヘッドバンド", "帽子", "海賊のバンダナ", "レッドフード", "ファニーキャップ", "スケールバイザー", "風切り羽根の帽子", "ジュエルバンド"} '頭
    Dim Arms() As String = {"ワーカーグラブ", "さんごの腕輪", "樹氷の腕輪", "獣骨の小手", "黒曜石の腕輪", "ドミナントグラブ", "ガントレット", "白銀の腕輪"} '腕
    Dim Shoes() As String = {"木ぐつ", "毛皮のブーツ", "ラバーソウル", "ワニ革のくつ", "ポップシューズ", "水晶のつばさ", "タイタスグリーブ", "スチールグリーブ"} '足
    Dim Tool() As String = {"クロスブランチ", "ロックハート", "火成岩の腕飾り", "ブルーウォーター", "ウインドシェル", "獣角の護印", "緑の鉱石", "赤い鉱石", "青い鉱石", "ブルーチップ", "サソリの毒針", "超氷結晶", "カナリアハート", "何かの骨", "虫アメの指輪", "ビーストルーン", "キャッツアイ", "悪魔草の牙", "ファイアフレーク", "グリーングラス", "パンフルート", "シルマールリオン", "石獣のタグ", "星の砂"} 'ツール
    Dim Cvel() As String = {"木霊のグラール", "ポケットドラゴン", "ホットストーン", "アンスリウム", "湧水の宝珠", "夢魔のメダリオン", "ラストリーフ", "イターナルロック", "ノヴァ・ハート", "ディープブルー", "ハルモニウム", "トウテツパターン", "アンバーマリーチ", "ブラッドスター"} 'クヴェル
    Dim Etc() As String = {"護呪刀", "鋼のお守り", "貴石のかけら", "赤いマフラー", "悪魔のなみだ", "デッドストーン", "キノコのなみだ", "ペッグハート", "結界石", "生命の木の種", "ソウルクリスタル", "アニマ結晶体"} 'そのほか
    ''' <summary>
    ''' VB array bounds are upper indices, so each of these eight arrays holds 15 Decimal values
    ''' (indices 0 to 14), Equip below holds 10 and EquipSin holds 5.
    ''' </summary>
    Dim Eq1(14) As Decimal, Eq2(14) As Decimal, Eq3(14) As Decimal, Eq4(14) As Decimal, Eq5(14) As Decimal, Eq6(14) As Decimal, Eq7(14) As Decimal, Eq8(14) As Decimal 'FLAG
    Dim Equip(9) As Decimal '装備FLAG
    Dim EquipSin(4) As Decimal
    Dim NoAnima() As Integer = {0, 0, 0, 0, 0, 0}, Anima() As Integer = {0, 0, 0, 0, 0, 0}
    ''' <summary>
    ''' There are eleven entries, and all of them start as True.
    ''' </summary>
    Dim Guard() As Boolean = {True, True, True, True, True, True, True, True, True, True, True} 'エフェクト防御
    ''' <summary>
    ''' Field and Roll both put a dash placeholder at index 0.
    ''' </summary>
    Dim Field() As String = {"------", "キノコ", "樹木の小枝", "樹木の根", "石床", "岩肌", "荒野の砂", "火の粉", "水たまり", "雪と水", "立ち込める霧", "潮風", "名もなき草花", "洞窟の岸壁"} 'フィールド
    Dim Roll() As String = {"----", "鉄壁", "術専心"} 'ロール魔法
    Dim RollRate As Integer = 10
    Dim MaxJP As Integer = 0, NoodMaxJP As Integer = 0, Turns As Integer = 1
    Dim EggStatus As String = ""
    Dim EggMHP As Integer = 0, EggMHP2 As Integer = 0
    ''' <summary>
    ''' Ten values, at indices 0 to 9.
    ''' </summary>
    Dim EggHP() As Integer = {23000, 11651, 16133, 26467, 18142, 21612, 17444, 18312, 29192, 37111}

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' AddRange appends the strings in array order, so each item's index equals its array
        ' index; running this handler again would list every entry twice.
        ComboBox2.Items.AddRange(Wep1)
        ComboBox3.Items.AddRange(Wep2)
        ' One Arm array fills four combo boxes, and each box keeps its own item collection and
        ' selection.
        ComboBox4.Items.AddRange(Arm)
        ComboBox5.Items.AddRange(Arm)
        ComboBox6.Items.AddRange(Arm)
        ComboBox7.Items.AddRange(Arm)
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The Nothing check covers forms without container-owned components, and disposing is
            ' False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block runs the base form's own cleanup even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

End Class

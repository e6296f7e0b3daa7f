' Recalculates the character's equipment totals, fills the result text boxes, lists which status
' effects the selected gear absorbs and builds the attribute string. Keisan first sums the
' per-slot arrays Eq1 to Eq7 into Equip and EquipSin and derives MaxJP and a bonus, CI, that
' depends on it. It then scales seven stats by RollRate and writes everything to the form. Next it
' walks the slot combo boxes and uses the Guard flags to report each absorbed effect once. Last,
' it builds the attribute letters from NoAnima and per-slot codes, then resets Guard and Anima for
' the next call.
Imports System.IO.File


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the shared slot arrays, Guard, NoAnima and RollRate, and writes Equip, EquipSin,
    ''' MaxJP, Guard, Anima and several text boxes. The steps run in a fixed order: MaxJP must exist
    ''' before CI, CI before the stat sums, and scaling before display. Guard must hold True in
    ''' every entry on entry, which the reset near the end provides for the next call.
    ''' </summary>
    Private Sub Keisan()
        'Equip[]=色々
        'Equip[]=体格改造 最大JP 守備力 体力 力量 知力 体格 運動 精神 器用 素早さ
        'Equip[0]も兼用
        'Equipsin[0]も兼用

        Equip(0) = Eq1(0) + Eq2(0) + Eq3(0) + Eq4(0) + Eq5(0) + Eq6(0) + Eq7(0)
        ' Equip(0) and Equip(1) are plain sums over all seven slots, with no CI bonus and no
        ' RollRate scaling. Equip(0) also feeds MaxJP just below.
        Equip(1) = Eq1(1) + Eq2(1) + Eq3(1) + Eq4(1) + Eq5(1) + Eq6(1) + Eq7(1)

        ' EquipSin sums element indexes 10 to 13 of slots Eq1 to Eq6 only; Eq7 does not take part
        ' in these four totals.
        EquipSin(0) = Eq1(10) + Eq2(10) + Eq3(10) + Eq4(10) + Eq5(10) + Eq6(10)
        EquipSin(1) = Eq1(11) + Eq2(11) + Eq3(11) + Eq4(11) + Eq5(11) + Eq6(11)
        EquipSin(2) = Eq1(12) + Eq2(12) + Eq3(12) + Eq4(12) + Eq5(12) + Eq6(12)
        EquipSin(3) = Eq1(13) + Eq2(13) + Eq3(13) + Eq4(13) + Eq5(13) + Eq6(13)
        'ボーナスポイントを含む値を代入

        MaxJP = NoodMaxJP + Equip(0)

        Dim CI As Integer
        ' The "/" operator divides as floating point, so the product is not rounded before
        ' Math.Truncate cuts toward zero. For example, EquipSin(3)=5 and MaxJP=300 give
        ' 1500/64=23.4375, so CI=23. With EquipSin(3)=10 the result is 46.875, so CI=46, which the
        ' cap below lowers to 30. Only the upper bound is checked, so a negative product gives a
        ' negative CI, such as -100/64=-1.5625, which truncates to -1.
        CI = Math.Truncate(EquipSin(3) * MaxJP / 64)

        'CIの最大は30。それ以上は切り捨て
        If CI > 30 Then
            CI = 30
        End If

        ' CI is added to indexes 2 to 8 only. Index 9 below gets the plain slot sum. Because
        ' RollRate is applied afterwards, the CI bonus is scaled along with the gear values.
        Equip(2) = Eq1(2) + Eq2(2) + Eq3(2) + Eq4(2) + Eq5(2) + Eq6(2) + Eq7(2) + CI
        Equip(3) = Eq1(3) + Eq2(3) + Eq3(3) + Eq4(3) + Eq5(3) + Eq6(3) + Eq7(3) + CI
        Equip(4) = Eq1(4) + Eq2(4) + Eq3(4) + Eq4(4) + Eq5(4) + Eq6(4) + Eq7(4) + CI
        Equip(5) = Eq1(5) + Eq2(5) + Eq3(5) + Eq4(5) + Eq5(5) + Eq6(5) + Eq7(5) + CI
        Equip(6) = Eq1(6) + Eq2(6) + Eq3(6) + Eq4(6) + Eq5(6) + Eq6(6) + Eq7(6) + CI
        Equip(7) = Eq1(7) + Eq2(7) + Eq3(7) + Eq4(7) + Eq5(7) + Eq6(7) + Eq7(7) + CI
        Equip(8) = Eq1(8) + Eq2(8) + Eq3(8) + Eq4(8) + Eq5(8) + Eq6(8) + Eq7(8) + CI
        ' Equip(9) is left out of both the CI bonus and the RollRate scaling below.
        Equip(9) = Eq1(9) + Eq2(9) + Eq3(9) + Eq4(9) + Eq5(9) + Eq6(9) + Eq7(9)
        'ボーナスポイントを含む値を代入

        '装備パッシヴが実装されていればrollrateを掛ける。
        Equip(2) = Math.Truncate(Equip(2) * RollRate / 10)
        ' Each scaled stat is the value times RollRate divided by 10, truncated toward zero.
        ' RollRate 10 leaves the value unchanged. RollRate 12 turns 25 into 300/10=30 and 27 into
        ' 32.4, which becomes 32.
        Equip(3) = Math.Truncate(Equip(3) * RollRate / 10)
        Equip(4) = Math.Truncate(Equip(4) * RollRate / 10)
        Equip(5) = Math.Truncate(Equip(5) * RollRate / 10)
        Equip(6) = Math.Truncate(Equip(6) * RollRate / 10)
        Equip(7) = Math.Truncate(Equip(7) * RollRate / 10)
        Equip(8) = Math.Truncate(Equip(8) * RollRate / 10)

        ' Each numeric value is assigned straight to Text, so the language converts it to its
        ' string form. The box order does not follow the array order for EquipSin(0), which goes
        ' to TextBox21.
        TextBox6.Text = Equip(0)
        TextBox7.Text = Equip(1)
        TextBox8.Text = Equip(2)
        TextBox9.Text = Equip(3)
        TextBox10.Text = Equip(4)
        TextBox11.Text = Equip(5)
        TextBox12.Text = Equip(6)
        TextBox13.Text = Equip(7)
        TextBox14.Text = Equip(8)
        TextBox15.Text = Equip(9)
        TextBox21.Text = EquipSin(0)
        TextBox17.Text = EquipSin(1)
        TextBox18.Text = EquipSin(2)
        TextBox19.Text = EquipSin(3)

        'ボーナスポイントを含んでいないMaxJPを書き込む
        TextBox23.Text = NoodMaxJP

        '最大JPを表示。MaxJPは負の値でないかを判定
        If MaxJP < 0 Then
            ' The zero floor applies only to the displayed text. The MaxJP variable keeps any
            ' negative value, and the CI calculation above has already used it as is.
            TextBox25.Text = "0"
        Else
            TextBox25.Text = MaxJP
        End If

        '状態異常吸収の処理。
        TextBox16.Clear()


        ' Each slot with element 14 equal to 1 has its combo box selection checked against the
        ' items that grant absorption. Every effect has its own Guard index (0 to 10): the first
        ' slot that grants it flips the flag to False and appends the label, and any later slot
        ' granting the same effect skips it. The result is that each label appears at most once,
        ' in the order the slots are visited. This slot recognises a single item.
        If Eq1(14) = 1 Then
            Select Case ComboBox8.SelectedItem
                Case "妖精王のリラ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
            End Select
        End If
        ' This slot recognises two items, one for Guard(0) and one for Guard(1).
        If Eq2(14) = 1 Then
            Select Case ComboBox9.SelectedItem
                Case "妖精王のリラ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                Case "水鏡"
                    If Guard(1) = True Then
                        Guard(1) = False
                        TextBox16.AppendText("水　")
                    End If
            End Select
        End If
        ' Slots 3 to 6 share the same item list. Most items set one Guard index, but the cases for
        ' 星くずのローブ, 水晶のつばさ, ラストリーフ and イターナルロック each test two indexes on their own. For example,
        ' 星くずのローブ appends both 眠り and マヒ if neither was already reported.
        If Eq3(14) = 1 Then
            Select Case ComboBox10.SelectedItem
                Case "シルバーチェイル", "白銀の腕輪", "カナリアハート", "ハルモニウム"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                Case "湖水のローブ", "ロブスターメイル", "樹氷の腕輪", "超氷結晶", "湧水の宝珠", "ディープブルー", "ペッグハート"
                    If Guard(1) = True Then
                        Guard(1) = False
                        TextBox16.AppendText("水　")
                    End If
                Case "ヒドラスーツ", "ブラッドスター", "悪魔のなみだ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                Case "海賊のバンダナ", "ファニーキャップ", "ビーストルーン", "夢魔のメダリオン"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                Case "風切り羽根の帽子", "ノヴァ・ハート"
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "石甲の胸当て", "黒の石鎧"
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
                Case "タイタスグリーブ"
                    If Guard(6) = True Then
                        Guard(6) = False
                        TextBox16.AppendText("地上攻撃　")
                    End If
                Case "キャッツアイ"
                    If Guard(7) = True Then
                        Guard(7) = False
                        TextBox16.AppendText("凝視　")
                    End If
                Case "木霊のグラール", "トウテツパターン"
                    If Guard(8) = True Then
                        Guard(8) = False
                        TextBox16.AppendText("精神　")
                    End If
                Case "デッドストーン"
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "星くずのローブ"
                    ' This is the same Guard(3) check as the 眠り case above, so 眠り from this item
                    ' and from 海賊のバンダナ in another slot is still listed only once.
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "水晶のつばさ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                    If Guard(10) = True Then
                        Guard(10) = False
                        TextBox16.AppendText("スタン　")
                    End If
                Case "ラストリーフ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "イターナルロック"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
            End Select
        End If
        ' This block repeats the slot-3 table, applied to ComboBox11.
        If Eq4(14) = 1 Then
            Select Case ComboBox11.SelectedItem
                Case "シルバーチェイル", "白銀の腕輪", "カナリアハート", "ハルモニウム"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                Case "湖水のローブ", "ロブスターメイル", "樹氷の腕輪", "超氷結晶", "湧水の宝珠", "ディープブルー", "ペッグハート"
                    If Guard(1) = True Then
                        Guard(1) = False
                        TextBox16.AppendText("水　")
                    End If
                Case "ヒドラスーツ", "ブラッドスター", "悪魔のなみだ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                Case "海賊のバンダナ", "ファニーキャップ", "ビーストルーン", "夢魔のメダリオン"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                Case "風切り羽根の帽子", "ノヴァ・ハート"
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "石甲の胸当て", "黒の石鎧"
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
                Case "タイタスグリーブ"
                    If Guard(6) = True Then
                        Guard(6) = False
                        TextBox16.AppendText("地上攻撃　")
                    End If
                Case "キャッツアイ"
                    If Guard(7) = True Then
                        Guard(7) = False
                        TextBox16.AppendText("凝視　")
                    End If
                Case "木霊のグラール", "トウテツパターン"
                    If Guard(8) = True Then
                        Guard(8) = False
                        TextBox16.AppendText("精神　")
                    End If
                Case "デッドストーン"
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "星くずのローブ"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "水晶のつばさ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                    If Guard(10) = True Then
                        Guard(10) = False
                        TextBox16.AppendText("スタン　")
                    End If
                Case "ラストリーフ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "イターナルロック"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
            End Select
        End If
        ' This block repeats the slot-3 table, applied to ComboBox12.
        If Eq5(14) = 1 Then
            Select Case ComboBox12.SelectedItem
                Case "シルバーチェイル", "白銀の腕輪", "カナリアハート", "ハルモニウム"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                Case "湖水のローブ", "ロブスターメイル", "樹氷の腕輪", "超氷結晶", "湧水の宝珠", "ディープブルー", "ペッグハート"
                    If Guard(1) = True Then
                        Guard(1) = False
                        TextBox16.AppendText("水　")
                    End If
                Case "ヒドラスーツ", "ブラッドスター", "悪魔のなみだ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                Case "海賊のバンダナ", "ファニーキャップ", "ビーストルーン", "夢魔のメダリオン"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                Case "風切り羽根の帽子", "ノヴァ・ハート"
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "石甲の胸当て", "黒の石鎧"
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
                Case "タイタスグリーブ"
                    If Guard(6) = True Then
                        Guard(6) = False
                        TextBox16.AppendText("地上攻撃　")
                    End If
                Case "キャッツアイ"
                    If Guard(7) = True Then
                        Guard(7) = False
                        TextBox16.AppendText("凝視　")
                    End If
                Case "木霊のグラール", "トウテツパターン"
                    If Guard(8) = True Then
                        Guard(8) = False
                        TextBox16.AppendText("精神　")
                    End If
                Case "デッドストーン"
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "星くずのローブ"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ　")
                    End If
                Case "水晶のつばさ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波　")
                    End If
                    If Guard(10) = True Then
                        Guard(10) = False
                        TextBox16.AppendText("スタン　")
                    End If
                Case "ラストリーフ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒　")
                    End If
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺　")
                    End If
                Case "イターナルロック"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り　")
                    End If
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化　")
                    End If
            End Select
        End If
        ' This block repeats the slot-3 table for ComboBox13. The labels here end in a half-width
        ' space instead of the full-width one used above.
        If Eq6(14) = 1 Then
            Select Case ComboBox13.SelectedItem
                Case "シルバーチェイル", "白銀の腕輪", "カナリアハート", "ハルモニウム"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波 ")
                    End If
                Case "湖水のローブ", "ロブスターメイル", "樹氷の腕輪", "超氷結晶", "湧水の宝珠", "ディープブルー", "ペッグハート"
                    If Guard(1) = True Then
                        Guard(1) = False
                        TextBox16.AppendText("水 ")
                    End If
                Case "ヒドラスーツ", "ブラッドスター", "悪魔のなみだ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒 ")
                    End If
                Case "海賊のバンダナ", "ファニーキャップ", "ビーストルーン", "夢魔のメダリオン"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り ")
                    End If
                Case "風切り羽根の帽子", "ノヴァ・ハート"
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ ")
                    End If
                Case "石甲の胸当て", "黒の石鎧"
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化 ")
                    End If
                Case "タイタスグリーブ"
                    If Guard(6) = True Then
                        Guard(6) = False
                        TextBox16.AppendText("地上攻撃 ")
                    End If
                Case "キャッツアイ"
                    If Guard(7) = True Then
                        Guard(7) = False
                        TextBox16.AppendText("凝視 ")
                    End If
                Case "木霊のグラール", "トウテツパターン"
                    If Guard(8) = True Then
                        Guard(8) = False
                        TextBox16.AppendText("精神")
                    End If
                Case "デッドストーン"
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺 ")
                    End If
                Case "星くずのローブ"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り ")
                    End If
                    If Guard(4) = True Then
                        Guard(4) = False
                        TextBox16.AppendText("マヒ ")
                    End If
                Case "水晶のつばさ"
                    If Guard(0) = True Then
                        Guard(0) = False
                        TextBox16.AppendText("音波 ")
                    End If
                    If Guard(10) = True Then
                        Guard(10) = False
                        TextBox16.AppendText("スタン ")
                    End If
                Case "ラストリーフ"
                    If Guard(2) = True Then
                        Guard(2) = False
                        TextBox16.AppendText("毒 ")
                    End If
                    If Guard(9) = True Then
                        Guard(9) = False
                        TextBox16.AppendText("一撃必殺 ")
                    End If
                Case "イターナルロック"
                    If Guard(3) = True Then
                        Guard(3) = False
                        TextBox16.AppendText("眠り ")
                    End If
                    If Guard(5) = True Then
                        Guard(5) = False
                        TextBox16.AppendText("石化 ")
                    End If
            End Select
        End If

        '全状態異常吸収が使えるように初期化
        Guard(0) = True
        ' The reset runs on every call, so the next Keisan starts with every effect reportable.
        ' Without it, an effect reported once would never appear again on later recalculations.
        Guard(1) = True
        Guard(2) = True
        Guard(3) = True
        Guard(4) = True
        Guard(5) = True
        Guard(6) = True
        Guard(7) = True
        Guard(8) = True
        Guard(9) = True
        Guard(10) = True


        'タグ石の属性付加
        Dim [Type](5) As Integer
        ' Type holds one attribute code per position 0 to 5, and TypeCheck marks which of the six
        ' attribute letters has already been written to TextBox20.
        Dim TypeCheck(5) As Boolean

        '結晶体タイプを判定
        [Type](0) = 0
        ' Only positions 2 to 5 are set below, from ComboBox10 to ComboBox13. Positions 0 and 1
        ' stay 0, so for those positions only NoAnima can add attributes.
        [Type](1) = 0
        [Type](2) = 0
        [Type](3) = 0
        [Type](4) = 0
        [Type](5) = 0

        ' A code can add more than one letter in the loops further down. 13 yields 水 and 音, 24
        ' yields 獣 and 石, 15 yields 水, 25 yields 獣, 35 yields 音, 45 yields 石 and 56 yields 樹. An
        ' unlisted item leaves the code at 0, which matches no loop.
        Select Case ComboBox10.SelectedItem
            Case "樹氷の腕輪"
                [Type](2) = 15
            Case "悪魔草の牙", "シルマールリオン"
                [Type](2) = 45
            Case "ファイアフレーク", "グリーングラス"
                [Type](2) = 56
            Case "パンフルート"
                [Type](2) = 35
            Case "石獣のタグ"
                [Type](2) = 24
            Case "アンバーマリーチ"
                [Type](2) = 25
            Case "ブラッドスター"
                [Type](2) = 13
        End Select
        ' This uses the same item-to-code table as ComboBox10, stored at position 3.
        Select Case ComboBox11.SelectedItem
            Case "樹氷の腕輪"
                [Type](3) = 15
            Case "悪魔草の牙", "シルマールリオン"
                [Type](3) = 45
            Case "ファイアフレーク", "グリーングラス"
                [Type](3) = 56
            Case "パンフルート"
                [Type](3) = 35
            Case "石獣のタグ"
                [Type](3) = 24
            Case "アンバーマリーチ"
                [Type](3) = 25
            Case "ブラッドスター"
                [Type](3) = 13
        End Select
        Select Case ComboBox12.SelectedItem
            Case "樹氷の腕輪"
                [Type](4) = 15
            Case "悪魔草の牙", "シルマールリオン"
                [Type](4) = 45
            Case "ファイアフレーク", "グリーングラス"
                [Type](4) = 56
            Case "パンフルート"
                [Type](4) = 35
            Case "石獣のタグ"
                [Type](4) = 24
            Case "アンバーマリーチ"
                [Type](4) = 25
            Case "ブラッドスター"
                [Type](4) = 13
        End Select
        Select Case ComboBox13.SelectedItem
            Case "樹氷の腕輪"
                [Type](5) = 15
            Case "悪魔草の牙", "シルマールリオン"
                [Type](5) = 45
            Case "ファイアフレーク", "グリーングラス"
                [Type](5) = 56
            Case "パンフルート"
                [Type](5) = 35
            Case "石獣のタグ"
                [Type](5) = 24
            Case "アンバーマリーチ"
                [Type](5) = 25
            Case "ブラッドスター"
                [Type](5) = 13
        End Select
        'TypeCheck(0)から(5)まで使用
        TypeCheck(0) = False
        ' All six flags are cleared on each call, so a letter written in an earlier call does not
        ' block it now.
        TypeCheck(1) = False
        TypeCheck(2) = False
        TypeCheck(3) = False
        TypeCheck(4) = False
        TypeCheck(5) = False
        '属性の付加
        TextBox20.Clear()

        For ii = 0 To 5
            ' Each loop handles one attribute: it scans all six positions, and the TypeCheck flag
            ' keeps the letter from being appended twice. Because the loops run in a fixed
            ' sequence, TextBox20 always lists letters in the order 水獣音石樹炎, whatever slot they
            ' came from. For example, ブラッドスター in ComboBox10 (code 13) plus NoAnima(4)=2 produces
            ' "水獣音".
            If NoAnima(ii) = 1 Or [Type](ii) = 13 Or [Type](ii) = 15 Then
                If TypeCheck(0) = False Then
                    TextBox20.AppendText("水")
                    TypeCheck(0) = True
                End If
            End If
        Next
        For ii = 0 To 5
            ' 獣 comes from NoAnima value 2 or from code 24 or 25.
            If NoAnima(ii) = 2 Or [Type](ii) = 24 Or [Type](ii) = 25 Then
                If TypeCheck(1) = False Then
                    TextBox20.AppendText("獣")
                    TypeCheck(1) = True
                End If
            End If
        Next
        For ii = 0 To 5
            ' 音 shares code 13 with 水, so one item can add both letters.
            If NoAnima(ii) = 3 Or [Type](ii) = 13 Or [Type](ii) = 35 Then
                If TypeCheck(2) = False Then
                    TextBox20.AppendText("音")
                    TypeCheck(2) = True
                End If
            End If
        Next
        For ii = 0 To 5
            ' 石 shares code 24 with 獣.
            If NoAnima(ii) = 4 Or [Type](ii) = 24 Or [Type](ii) = 45 Then
                If TypeCheck(3) = False Then
                    TextBox20.AppendText("石")
                    TypeCheck(3) = True
                End If
            End If
        Next
        For ii = 0 To 5
            ' 樹 has a single item code, 56.
            If NoAnima(ii) = 5 Or [Type](ii) = 56 Then
                If TypeCheck(4) = False Then
                    TextBox20.AppendText("樹")
                    TypeCheck(4) = True
                End If
            End If
        Next
        For ii = 0 To 5
            ' 炎 has no item code here, so it can appear only through NoAnima value 6.
            If NoAnima(ii) = 6 Then
                If TypeCheck(5) = False Then
                    TextBox20.AppendText("炎")
                    TypeCheck(5) = True
                End If
            End If
        Next

        'キメラの属性付加終了。アニマを0に初期化
        Anima(0) = 0
        ' Anima is cleared only after the attribute text is built. This method never reads Anima;
        ' the loops above use NoAnima.
        Anima(1) = 0
        Anima(2) = 0
        Anima(3) = 0
        Anima(4) = 0
        Anima(5) = 0
    End Sub


End Class

' Places one type 1-1 enemy into slot ti1_1, but only when that slot's Active flag is 0. It copies
' the position and per-step deltas from the arguments, zeroes the slot's movement, rotation,
' shift, override and BonBon counters, and picks an animation value. It then marks the slot used.
' Calling it on an occupied slot changes nothing.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'キャラクターデータ
	
    '┌───────────────
    '│敵１データセット(１～)
    '└───────────────
	
'敵タイプ１－１の位置
'敵タイプ１－１の動き
'敵タイプ１－１その他
'敵タイプ１－１個別

	Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
		
		' This guard keeps an enemy already in play from being overwritten.
		If ch_Teki1_1_Active(ti1_1) = 0 Then
			ch_Teki1_1_Px(ti1_1) = PUT_PX
			ch_Teki1_1_Py(ti1_1) = PUT_PY
			ch_Teki1_1_Dx(ti1_1) = ADD_DX
			ch_Teki1_1_Dy(ti1_1) = ADD_DY
			''左右移動
			ch_Teki1_1_Mrt1_1(ti1_1) = 0
			ch_Teki1_1_Mr1_1(ti1_1) = 0
			''斜め移動
			ch_Teki1_1_Drt1_1(ti1_1) = 0
			ch_Teki1_1_Dr1_1(ti1_1) = 0
			''回転
			''回転タイム1-1
			ch_Teki1_1_Rt1_1(ti1_1) = 0
			ch_Teki1_1_Rot1_1(ti1_1) = 0
			''回転タイム1-2
			ch_Teki1_1_Rt1_2(ti1_1) = 0
			ch_Teki1_1_Rot1_2(ti1_1) = 0
			''回転タイム1-3
			ch_Teki1_1_Rt1_3(ti1_1) = 0
			ch_Teki1_1_Rot1_3(ti1_1) = 0
			''回転タイム1-4
			ch_Teki1_1_Rt1_4(ti1_1) = 0
			''回転タイム1-5
			ch_Teki1_1_Rt1_5(ti1_1) = 0
			''回転タイム1-6
			ch_Teki1_1_Rt1_6(ti1_1) = 0
			''回転タイム1-7
			ch_Teki1_1_Rt1_7(ti1_1) = 0
			''回転タイム1-8
			ch_Teki1_1_Rt1_8(ti1_1) = 0
			''ずれＸを保持の間追加
			ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_1(ti1_1) = 0
			ch_Teki1_1_Sx1_2(ti1_1) = 0
			ch_Teki1_1_Sy1_1(ti1_1) = 0
			ch_Teki1_1_Sy1_2(ti1_1) = 0
			'通常の動きを逆適用時間だけ逆適用深さで上書きする
			ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
			' Only slots 126 through 165 get Acn1_1 = 4; every other slot gets 0. For example,
			' ti1_1 = 130 gives 4 and ti1_1 = 125 gives 0.
			If ti1_1 >= 126 And ti1_1 <= 165 Then
				ch_Teki1_1_Acnt1_1(ti1_1) = 0
				ch_Teki1_1_Acn1_1(ti1_1) = 4 '４つでループし１つ進めるアニメーション
			Else
				ch_Teki1_1_Acnt1_1(ti1_1) = 0
				ch_Teki1_1_Acn1_1(ti1_1) = 0
			End If
			ch_Teki1_1_BonBon(ti1_1) = 0
			ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
			' The slot is claimed only after all of its fields are reset.
			ch_Teki1_1_Active(ti1_1) = 1 'この敵キャラは使われている
		End If
		
	End Sub
	
	
End Class

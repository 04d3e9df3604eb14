' Computes the printed-sheet size and sheet count for a grid of double-lid box layouts, and draws
' the box's crease lines. 計算 reads the form's dimensions and derives the insert, ear, flap and
' tongue sizes into shared fields such as InsertSize, Yb, A_Size, B_Size and TonWD. It then sizes
' a Model_W by Model_H grid of layouts and writes the size and sheet counts to labels. K_Line1
' reads Yb, B_Size, SW, SH and TonWD, so 計算 must run before it, and it also needs Ax/Ay and
' KLineX/KLINEY filled; its crease curve crv is copied onto the shape S1.
Option Strict Off
Option Explicit On
Partial Public Class B001雙蓋盒frm
	Inherits System.Windows.Forms.Form
	
	Dim InitFlage As Boolean
	''' <summary>
	''' Set by 計算 when the grid is taller than it is wide and the two sizes were swapped, so
	''' Wid_Size always holds the longer side.
	''' </summary>
	Dim TurnTo_Flage As Boolean
	Private Wid_Size As Single
	Private Heig_size As Single '紙盒寬度與紙盒長度
	Dim Paper_Gap As Single
	Dim Grip_Size As Single
	''' <summary>
	''' Order quantity; 計算 divides it by the layouts per sheet to get the sheet count.
	''' </summary>
	Dim AppraiseNumber As Long
	
	Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
	Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
	Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents txtPaper_Gap As System.Windows.Forms.TextBox
	Friend WithEvents txtGrip_Size As System.Windows.Forms.TextBox
	Friend WithEvents txtGap_H As System.Windows.Forms.TextBox
	Friend WithEvents txtGap_W As System.Windows.Forms.TextBox
	Friend WithEvents txtModel_H As System.Windows.Forms.TextBox
	Friend WithEvents LabPaperWd As System.Windows.Forms.Label
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents LabPaperHd As System.Windows.Forms.Label
	Friend WithEvents LabPaper As System.Windows.Forms.Label
	Friend WithEvents labLin As System.Windows.Forms.Label
	Friend WithEvents txtAppraiseNumber As System.Windows.Forms.TextBox
	Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
	
	Public Sub 計算()
		Dim paperSum As Double
		
		' Nothing is computed until InitFlage is set, so control events that fire while the form
		' is loading do no work.
		If InitFlage = False Then Exit Sub
		
		' Text inputs are divided by 10 to get the centimetre values used internally, since the 公分
		' case shows Wid_Size as is; the grid counts Model_W and Model_H stay whole numbers.
		SL = Val(TextBox1.Text) / 10
		SW = Val(TextBox2.Text) / 10
		SH = Val(TextBox3.Text) / 10
		Gap_W = Val(txtGap_W.Text) / 10
		Gap_H = Val(txtGap_H.Text) / 10
		Model_W = Val(txtModel_W.Text)
		Model_H = Val(txtModel_H.Text)
		
		Paper_Gap = Val(txtPaper_Gap.Text) / 10
		
		AppraiseNumber = Val(txtAppraiseNumber.Text)
		
		
		If CheckBox5.Checked = True Then
			TonWD = Val(TextBox6.Text) / 10
			TonHe = Val(TextBox5.Text) / 10
		Else
			TonWD = 0
			TonHe = 0
		End If
		
		
		' If no radio button is checked, A_Size and B_Size keep their previous values.
		If RadioButton1.Checked = True Then
			A_Size = 0
			B_Size = 0.1
		ElseIf RadioButton2.Checked = True Then 
			A_Size = 0.15
			B_Size = 0.15
		ElseIf RadioButton3.Checked = True Then 
			A_Size = 0.2
			B_Size = 0.2
		ElseIf RadioButton4.Checked = True Then 
			A_Size = Val(TextBox4.Text) / 10
			B_Size = Val(TextBox4.Text) / 10
		End If
		Yb = A_Size / 2
		
		' Insert depth steps down with box height: SH 8 gives 2 and SH 5 gives 1.5, while below 2
		' it is SH - 0.2, so SH 1.5 gives 1.3.
		If SH >= 15 Then
			InsertSize = 3
		ElseIf SH < 15 And SH > 5 Then 
			InsertSize = 2
		ElseIf SH <= 5 And SH >= 2 Then 
			InsertSize = 1.5
		Else
			InsertSize = SH - 0.2
		End If
		
		Grip_Size = Val(txtGrip_Size.Text) / 10
		' Worked values: with grip 3 and insert 2 the grip becomes 3 - 1.5 = 1.5; with grip 1.5
		' and insert 2 it becomes 2 - 1.5 + 0.3 = 0.8.
		If CheckBox6.Checked = True Then
			If Grip_Size - InsertSize > 0 Then '扣除0.5的耳片
				Grip_Size = Grip_Size - (InsertSize - 0.5)
			Else
				Grip_Size = InsertSize - Grip_Size + 0.3
			End If
		End If
		
		' The ear is a share of SH that grows as the box gets lower; SH 8 gives 8 × 0.5 = 4.
		If SH >= 10 Then
			EarSize = SH * 0.35
		ElseIf SH >= 7 And SH < 10 Then 
			EarSize = SH * 0.5
		ElseIf SH > 5 And SH < 7 Then 
			EarSize = SH * 0.7
		ElseIf SH <= 5 And SH > 2 Then 
			EarSize = SH * 0.7
		ElseIf SH <= 2 Then 
			EarSize = SH * 0.8
		End If
		
		' The ear is capped just under half the width, so SW 6 limits an ear of 4 to 2.8;
		' CheckBox7 then adds a second cap at half of SH + InsertSize.
		If EarSize >= SW / 2 Then EarSize = SW / 2 - 0.2
		If CheckBox7.Checked = True Then
			If EarSize > (SH + InsertSize) / 2 Then EarSize = (SH + InsertSize) / 2
		End If
		
		If RadioButton6.Checked = True Then
			If CheckBox8.Checked = True Then
				CoveMoveSize = 0
			ElseIf PastLeft_Check.Checked = True Then 
				CoveMoveSize = SH + InsertSize
			Else
				CoveMoveSize = SH - InsertSize
			End If
		Else
			CoveMoveSize = 0
		End If
		
		If CheckBox5.Checked = True Then
			TonMoveSize = Val(TextBox5.Text) / 10
		Else
			TonMoveSize = 0
		End If
		
		
		' Flat size of one layout: with SL 10, SW 6, SH 8 and insert 2, both the width (8+6)×2+2
		' and the height (8+2)×2+10 come to 30.
		singModel_Wd = (SH + SW) * 2 + InsertSize
		singModel_Hd = (SH + InsertSize) * 2 + SL
		
		'畫排列判斷
		Dim TempHeigt As Single
		Dim TempValue As Single
		If TonHe > 0 Then
			TempHeigt = TonHe - A_Size / 2 '計算有舌頭情況
		Else
			TempHeigt = 0
		End If
		
		'橫向間距
		UseCommon_distance = SH + InsertSize - TempHeigt
		If CheckBox8.Checked = True Then
			UseCommon_distanceX = 0
		Else
			If PastLeft_Check.Checked = True Then
				If RadioButton5.Checked = True Then
					UseCommon_distanceX = 0
				Else
					UseCommon_distanceX = SH + InsertSize
				End If
			Else
				If RadioButton5.Checked = True Then
					UseCommon_distanceX = 0
				Else
					UseCommon_distanceX = SH
				End If
			End If
		End If
		
		' Continuing the example with a 2×3 grid, gaps of 0.3 and an X offset of SH: width
		' 30×2+0.3+8 = 68.3, height 90+0.6-10×2 = 70.6, so the two are swapped.
		Wid_Size = (singModel_Wd) * (Model_W) + Gap_W * (Model_W - 1) + UseCommon_distanceX
		Heig_size = ((singModel_Hd) * Model_H) + Gap_H * (Model_H - 1) - UseCommon_distance * (Model_H - 1)
		
		If Heig_size > Wid_Size Then '比對寬度與高度
			TempValue = Heig_size
			Heig_size = Wid_Size
			Wid_Size = TempValue
			TurnTo_Flage = True
		Else
			TurnTo_Flage = False
		End If
		
		MoveY = -(SH + InsertSize) - Paper_Gap
		If PastLeft_Check.Checked = True Then
			MoveX = -InsertSize - Paper_Gap
		Else
			MoveX = 0 - Paper_Gap
		End If
		
		' The paper margin goes on both sides of the width but only once on the height, and the
		' grip edge is added to the height alone.
		Wid_Size = Wid_Size + Paper_Gap * 2
		Heig_size = Heig_size + Paper_Gap
		Heig_size = Heig_size + Grip_Size
		
		If CheckBox6.Checked = True Then
			Heig_size = Heig_size - 0.5
		End If
		
		' If the unit text matches none of the cases, the labels keep their old values.
		Select Case ComboBox1.Text
			Case "公分"
				LabPaperWd.Text = Wid_Size
				LabPaperHd.Text = Heig_size
			Case "吋"
				LabPaperWd.Text = 公分轉英吋(Wid_Size, 3)
				LabPaperHd.Text = 公分轉英吋(Heig_size, 3)
			Case "寸" '台灣寸
				LabPaperWd.Text = 公分轉台寸(Wid_Size, 3)
				LabPaperHd.Text = 公分轉台寸(Heig_size, 3)
		End Select
		
		' Sheets = order quantity / layouts per sheet, and any fraction left adds a whole sheet:
		' 1000/(3*4) = 83.33 → 84, and 83.04 → 84 too.
		paperSum = AppraiseNumber / (Model_W * Model_H)
		If (paperSum * 10 Mod 10 <> 0) Then
			paperSum = Int(paperSum) + 1
		End If
		' Sheets are split into full 500-sheet reams and the rest: 1234 sheets shows 234 here and
		' 2 in labLin.
		LabPaper.Text = Int(paperSum Mod 500) ' 單數
		If paperSum >= 500 Then
			labLin.Text = (paperSum - Val(LabPaper.Text)) / 500
		Else
			labLin.Text = 0
		End If
	End Sub
	
	''' <summary>
	''' Builds crease endpoints CX/CY from outline points Ax/Ay and draws them; CX needs slots up to
	''' 30, Ax up to 45 and KLineX up to 27 filled beforehand. Normal gives the creases of the normal
	''' box, whose top lid is hinged at Ax(7) to Ax(14).
	''' </summary>
	Public Sub K_Line1(Optional ByVal Normal As Boolean = False)
		' Index of the outline point where the lid crease starts: 7 for the normal box, 20
		' otherwise.
		Dim 蓋 As Short = If(Normal, 7, 20)
		CX(1) = Ax(2)
		CY(1) = Ay(2) - Yb
		CX(2) = Ax(6)
		CY(2) = CY(1)
		CX(3) = Ax(蓋)
		CY(3) = Ay(蓋)
		CX(4) = Ax(蓋) + SW
		CY(4) = Ay(蓋)
		CX(5) = Ax(15)
		CY(5) = Ay(15) - Yb
		CX(6) = Ax(19)
		CY(6) = CY(5)
		CX(7) = Ax(43)
		CY(7) = Ay(43) + Yb
		CX(8) = Ax(39)
		CY(8) = CY(7)
		
		' The pair 38/37 is used when RadioButton6 matches Normal; when they differ, the pair is
		' 31/24.
		If RadioButton6.Checked = Normal Then
			CX(9) = Ax(38)
			CY(9) = Ay(38)
			CX(10) = Ax(37)
			CY(10) = Ay(37)
		Else
			CX(9) = Ax(31)
			CY(9) = Ay(31)
			CX(10) = Ax(24)
			CY(10) = Ay(24)
		End If
		CX(11) = Ax(36)
		CY(11) = Ay(32) + Yb
		CX(12) = Ax(32)
		CY(12) = CY(11)
		CX(13) = Ax(7)
		CY(13) = Ay(7)
		CX(14) = Ax(38)
		CY(14) = Ay(38)
		CX(15) = Ax(14)
		CY(15) = Ay(14)
		CX(16) = Ax(37)
		CY(16) = Ay(37)
		
		CX(17) = Ax(20)
		CY(17) = Ay(20)
		CX(18) = Ax(31)
		CY(18) = Ay(31)
		
		' The flap crease is inset 0.8 at each end, so it is SW - 1.6 long, and it sits SH -
		' B_Size from the lid edge.
		CX(19) = Ax(7) + 0.8
		CY(19) = Ay(7) + (SH - B_Size)
		CX(20) = CX(19) + SW - 1.6
		CY(20) = CY(19)
		
		If RadioButton5.Checked = False Then
			CX(21) = Ax(24) - SW + 0.8
		Else
			CX(21) = Ax(38) + 0.8
		End If
		CY(21) = Ay(24) - (SH - B_Size)
		CX(22) = CX(21) + SW - 1.6
		CY(22) = CY(21)
		
		' The same span is cut into three parts with a TonWD gap in the middle: SW 6 and TonWD 2
		' give 1.2, 2 and 1.2.
		CX(23) = CX(19)
		CY(23) = CY(19)
		CX(24) = CX(23) + (SW - 1.6 - TonWD) / 2
		CY(24) = CY(23)
		CX(25) = CX(24) + TonWD
		CY(25) = CY(23)
		CX(26) = CX(25) + (SW - 1.6 - TonWD) / 2
		CY(26) = CY(25)
		
		CX(27) = CX(21)
		CY(27) = CY(21)
		CX(28) = CX(27) + (SW - 1.6 - TonWD) / 2
		CY(28) = CY(27)
		CX(29) = CX(28) + TonWD
		CY(29) = CY(28)
		CX(30) = CX(29) + (SW - 1.6 - TonWD) / 2
		CY(30) = CY(29)
		
		crv = Draw.ActiveDocument.CreateCurve()
		
		' S1 starts as a zero-length segment at the first crease point, and at the end its curve
		' is replaced by a copy of crv.
		S1 = Draw.ActiveLayer.CreateLineSegment(CX(1), CY(1), CX(1), CY(1))
		LineGO1(CX, CY, 3, 4, 1)
		
		LineGO1(CX, CY, 9, 10, 1)
		
		LineGO1(KLineX, KLINEY, 2, 3, 1)
		LineGO1(KLineX, KLINEY, 4, 5, 1)
		LineGO1(KLineX, KLINEY, 6, 7, 1)
		LineGO1(KLineX, KLINEY, 0, 1, 1)
		If CheckBox5.Checked = True Then
			LineGO1(KLineX, KLINEY, 11, 12, 1)
			LineGO1(KLineX, KLINEY, 13, 14, 1)
			LineGO1(KLineX, KLINEY, 15, 16, 1)
			LineGO1(KLineX, KLINEY, 17, 18, 1)
			
			LineGO1(KLineX, KLINEY, 20, 21, 1)
			LineGO1(KLineX, KLINEY, 22, 23, 1)
			LineGO1(KLineX, KLINEY, 24, 25, 1)
			LineGO1(KLineX, KLINEY, 26, 27, 1)
		Else
			LineGO1(KLineX, KLINEY, 13, 14, 1)
			LineGO1(KLineX, KLINEY, 11, 12, 1)
		End If
		
		
		If PastLeft_Check.Checked = True Then
			LineGO1(Ax, Ay, 44, 45, 1) '靠前後左側整型
		End If
		
		
		LineGO1(CX, CY, 13, 14, 1)
		LineGO1(CX, CY, 15, 16, 1)
		LineGO1(CX, CY, 17, 18, 1)
		
		' Slots 19 and 20 are reused for the side crease, overwriting the flap crease points
		' computed above.
		If PastLeft_Check.Checked = True Then
			CX(19) = Ax(1)
			CY(19) = Ay(1) - Yb
			CX(20) = Ax(44)
			CY(20) = Ay(44)
		Else
			CX(19) = Ax(21)
			CY(19) = Ay(21) - Yb
			CX(20) = Ax(24)
			CY(20) = Ay(24) + Yb
			LineGO1(CX, CY, 19, 20, 1)
		End If
		
		S1.Curve.CopyAssign(crv)
		S1.Fill.ApplyNoFill()
		' The shape name tells the two variants apart: "Dstr_Boxk_Line" for the normal box and
		' "Dstr_Box2k_Line" for the other.
		S1.Name = "Dstr_Box" & If(Normal, "", "2") & "k_Line"
		S1.Selected = True
		SetOutLineColor(1, S1)
	End Sub
End Class

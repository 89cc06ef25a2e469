' Reads circle centres ("ci" lines) and/or points ("pt" lines) from jwc_temp.txt, sorts them, and
' writes one numbered text command ("ch" line) per location to temp.txt. Get_jwc_temp fills the
' shared parallel arrays dblX/dblY. Center_Check looks for repeated locations, Second_Sort
' reorders the arrays, and Write_Moji turns them into output text, in that order, all driven by
' Button1_Click. Form choices and the last number written are kept in en_ren.dat: Load_Setting
' reads them at startup and Save_setting writes them after a successful run.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Text
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the line just read from jwc_temp.txt; Get_jwc_temp dispatches on its first two or
	''' three characters.
	''' </summary>
	Dim buff As String
	''' <summary>
	''' Each header array is a whole input line split on spaces, so element 0 is the tag itself and
	''' element n is the n-th value; Moji_Wide indexes hcw/hcd by text type number and hs by lgp.
	''' </summary>
	Private hs() As String
	Private hcw() As String
	Private hch() As String
	Private hcd() As String
	Private fil As String
	''' <summary>
	''' lg(0) is the first token of the "lg" line; its characters after "lg" are read as hex to give
	''' lgp.
	''' </summary>
	Private lg() As String
	Private ly() As String
	Private cn As String
	Private cn0() As String
	Dim ch As String
	Dim cc As String
	''' <summary>
	''' Parallel coordinate arrays: index 0 is an unused placeholder created in Load, real entries
	''' run from 1 to UBound, and every reorder must move both arrays together so each X stays
	''' paired with its Y.
	''' </summary>
	Dim dblX() As Double
	Dim dblY() As Double
	Dim strGenlg As String
	Dim strGenly As String
	Dim valDummy() As String
	Dim blnIrregularMoji As Boolean
	Dim strFileName As String
	Dim blnCh As Boolean
	Dim blnFile As Boolean
	Dim str_File As String '地図ファイル
	Dim strCn0 As String 'CN0の値
	Dim strCC As String 'CCの値
	Dim blninputCheck As Boolean '入力チェク
	''' <summary>
	''' Indexed by intErrorNO; inputCheck fills the texts and Button1_Click shows the one selected.
	''' </summary>
	Dim err_mes(15) As String
	Dim Wbuff As String
	Dim Wbuff_2 As String
	''' <summary>
	''' Index into hs, one more than the hex value after "lg", because hs(0) holds the tag.
	''' </summary>
	Dim lgp As Short
	Dim strFile_Name As String '出力するファイル
	Dim intErrorNO As Short 'エラー番号
	Dim intKeishiki As Short
	Dim intShitahanare As Short
	Dim Zfolder As String
	Dim lngCount As Integer
	''' <summary>
	''' Collects the cn/cc header and all ch lines so that temp.txt is written in a single
	''' PrintLine.
	''' </summary>
	Dim strWriteBuff As New System.Text.StringBuilder
	Dim blnCheckState As Boolean
	Dim strFoldName As String
	Dim strOutPutFoldName As String
	Dim dblMaxCount As Double
	''' <summary>
	''' Same layout as dblX/dblY: index 0 unused, one entry per duplicate pair found by
	''' Center_Check.
	''' </summary>
	Dim dblErrorX() As Double
	Dim dblErrorY() As Double
	Dim strError As New System.Text.StringBuilder
	''' <summary>
	''' Last number written by Write_Moji; saved to en_ren.dat so CheckBox4 can continue numbering
	''' from it.
	''' </summary>
	Dim lngEndCount As Long
	
	''' <summary>
	''' Checks the form in a fixed order and stops at the first failure, leaving its message index
	''' in intErrorNO and focus on that control.
	''' </summary>
	Public Function inputCheck() As Boolean
		
		err_mes(0) = "線色が選択されていません。"
		err_mes(1) = "線種が選択されていません。"
		err_mes(2) = "半径の指定が不正です。"
		err_mes(3) = "値の指定が不正です。"
		err_mes(4) = "負の値は指定できません。"
		err_mes(5) = "扁平率は≦１です。"
		err_mes(6) = "文字種が選択されていません。"
		err_mes(7) = "点種の指定が不正です。"
		err_mes(8) = "角度の値は、0≦　≦360です。"
		err_mes(9) = "角度の値が不正です。"
		err_mes(10) = "角度の値は、-180≦　≦180です。"
		err_mes(11) = "条件が選択されていません。"
		err_mes(12) = "出力する項目の指定が不正です。"
		err_mes(13) = "円または点を選択してください。"
		err_mes(15) = "想定外のエラーです。"
		' This local hides the field of the same name, so the field set in Load is not changed
		' here.
		Dim blnCheckState As Boolean
		
		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked AndAlso TextBox1.Text = "" Then
			intErrorNO = 3
			TextBox1.Focus()
			
			blnCheckState = False
		ElseIf TextBox2.Text = "" Or Val(TextBox2.Text) < 0 Then 
			intErrorNO = 3
			TextBox2.Focus()
			blnCheckState = False
		ElseIf ComboBox4.SelectedIndex = - 1 Then 
			intErrorNO = 6
			ComboBox4.Focus()
			blnCheckState = False
		ElseIf ComboBox3.SelectedIndex = - 1 Then 
			intErrorNO = 3
			ComboBox3.Focus()
			blnCheckState = False
		ElseIf CheckBox2.CheckState = System.Windows.Forms.CheckState.Unchecked And CheckBox3.CheckState = System.Windows.Forms.CheckState.Unchecked Then 
			intErrorNO = 13
			blnCheckState = False
		Else
			blnCheckState = True
		End If
		
		inputCheck = blnCheckState
		
	End Function

	
	'UPGRADE_WARNING: イベント Checkbox1.CheckStateChanged は、新しいコントロール値をもたらします。クリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A7CDF76F-2D46-4D9F-9A03-B99B2A91A00F"'
	Private Sub Checkbox1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
			TextBox1.Enabled = True
		Else
			TextBox1.Enabled = False
		End If
	End Sub
	
	
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		Call Windows.Forms.Application.Exit()
	End Sub
	
	
	Private Sub en_ren_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ReDim dblX(0)
		ReDim dblY(0)
		ComboBox3.SelectedIndex = 4
		ComboBox4.SelectedIndex = 2
		' The flag ends up False before the test, so both folder prefixes are empty and every file
		' name resolves against the current directory.
		blnCheckState = True
		blnCheckState = False
		strFileName = "jwc_temp.txt"
		If blnCheckState = True Then
			strFoldName = "c:\jww\test\en_ren\"
			strOutPutFoldName = "C:\Users\hp_ralvilor\Desktop\"
		Else
			strFoldName = ""
			strOutPutFoldName = ""
		End If
		Call Load_Setting()
		' Runs after Load_Setting so the restored lngEndCount is used, e.g. a saved 12 makes
		' numbering start at 13; otherwise it starts at 1.
		If CheckBox4.Checked = True Then
			TextBox2.Text = lngEndCount + 1
		Else
			TextBox2.Text = 1
		End If
	
	End Sub
	

	''' <summary>
	''' Parses jwc_temp.txt line by line and appends each selected circle centre or point to
	''' dblX/dblY. The arrays are reset only in Load, so they keep growing across calls.
	''' </summary>
	Public Sub Get_jwc_temp()
		blnCh = False
		blnIrregularMoji = False
		blnFile = False
		Dim UP As Short
		UP = FreeFile
		
		Dim moji As String
		Dim moji_2 As String
		Dim e As String

		Try
			FileOpen(UP, strFoldName & strFileName, OpenMode.Input, OpenAccess.Read, OpenShare.LockWrite)
			
			buff = LineInput(UP)
			' The first line must be exactly "hq"; any other file is rejected and the form is
			' closed.
			If buff <> "hq" Then
				MsgBox("｢JWC_TEMP.TXT｣ファイルに異常があるので、終了します。", MsgBoxStyle.Critical, Text)
				Me.Close()
				Exit Sub
			End If
			
			Do Until EOF(UP)
				buff = LineInput(UP)
				moji = Mid(buff, 1, 3)
				
				' A line is tested against three-character tags here and again against
				' two-character tags below, so one line can pass through both Select blocks.
				Select Case moji
					Case "hs "
						hs = Split(buff, " ", - 1, CompareMethod.Binary)
					Case "hcw"
						hcw = Split(buff, " ", - 1, CompareMethod.Binary)
					Case "hch"
						hch = Split(buff, " ", - 1, CompareMethod.Binary)
					Case "hcd"
						hcd = Split(buff, " ", - 1, CompareMethod.Binary)
					Case "fil"
						blnFile = True
						str_File = Mid(buff, 6)
				End Select
				
				moji_2 = Mid(buff, 1, 2)
				
				Select Case moji_2
					Case "lg"
						lg = Split(buff, " ", - 1, CompareMethod.Binary)
						strGenlg = buff
					Case "ly"
						ly = Split(buff, " ", - 1, CompareMethod.Binary)
						strGenly = buff
					Case "cn"
						' Lines beginning cn followed by a quote are skipped.
						If Mid(buff, 1, 3) = "cn" & ControlChars.Quote Then
						Else
							e = Mid(buff, 3, 2)
							If e = "0" Then
								cn0 = Split(buff, " ", - 1, CompareMethod.Binary)
								blnIrregularMoji = True
								
								strCn0 = buff
								' Copies the cn0 values over entry 0 of hcw/hch/hcd, which needs
								' the hcw, hch and hcd lines to have been read earlier in the
								' file.
								hcw(0) = cn0(1)
								hch(0) = cn0(2)
								hcd(0) = cn0(3)
							ElseIf e >= "1" AndAlso e <= "10" Then 
								cn = Mid(buff, 3)
								blnIrregularMoji = False
							End If
						End If
					Case "cc"
						strCC = Mid(buff, 3)
						' The value after "cc" becomes the ComboBox3 index through an implicit
						' conversion, since Option Strict is off.
						ComboBox3.SelectedIndex = strCC
					Case "ci"
						If CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked Then
							valDummy = Split(buff, " ", - 1, CompareMethod.Binary)
							' A circle line must split into exactly four fields; fields 1 and 2
							' are taken as the centre and the last field is not read.
							If UBound(valDummy) = 3 Then
								ReDim Preserve dblX(UBound(dblX) + 1)
								ReDim Preserve dblY(UBound(dblY) + 1)
								dblX(UBound(dblX)) = CDbl(valDummy(1))
								dblY(UBound(dblY)) = CDbl(valDummy(2))
							End If
						End If
					Case "pt"
						If CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked Then
							valDummy = Split(buff, " ", - 1, CompareMethod.Binary)
							' A point line must split into exactly three fields: tag, X, Y.
							If UBound(valDummy) = 2 Then
								ReDim Preserve dblX(UBound(dblX) + 1)
								ReDim Preserve dblY(UBound(dblY) + 1)
								dblX(UBound(dblX)) = CDbl(valDummy(1))
								dblY(UBound(dblY)) = CDbl(valDummy(2))
							End If
						End If
				End Select
			Loop 
			FileClose(UP)
			' Example: a first token "lgA" gives Val("&hA") = 10, so lgp = 11 and hs(11) supplies
			' the scale.
			lgp = Val("&h" & Mid(lg(0), 3)) + 1
			
		Catch fnfe As FileNotFoundException
			MsgBox("ファイル「jwc_temp.txt」がありません。" & vbCrLf & "jwwの外部変形から起動してください。", MsgBoxStyle.Critical, Text)
		Finally
			FileClose(UP)
		End Try
		
	End Sub
	
	''' <summary>
	''' Compares every pair i &lt; j among entries 1..UBound and records a location once per
	''' matching pair, so three identical centres add three entries. Returns True when at least one
	''' pair matched.
	''' </summary>
	Public Function Center_Check() As Boolean
		ReDim dblErrorX(0)
		ReDim dblErrorY(0)
		Dim lngMasteri As Long
		Dim lngSlavei As Long

		For lngMasteri = 1 To UBound(dblX) - 1
			For lngSlavei = lngMasteri + 1 To UBound(dblX)
				' Matching uses exact Double equality, so centres that differ only by rounding are
				' not treated as duplicates.
				If dblX(lngMasteri) = dblX(lngSlavei) AndAlso dblY(lngMasteri) = dblY(lngSlavei) Then
					ReDim Preserve dblErrorX(UBound(dblErrorX) + 1)
					ReDim Preserve dblErrorY(UBound(dblErrorY) + 1)
					dblErrorX(UBound(dblErrorX)) = dblX(lngMasteri)
					dblErrorY(UBound(dblErrorY)) = dblY(lngMasteri)
				End If
			Next 
		Next 
		If UBound(dblErrorX) <> 0 Then
			Center_Check = True
		Else
			Center_Check = False
		End If
	End Function
	
	''' <summary>
	''' Counts half-width characters as 1 and full-width ones as 2, then applies the text type's
	''' width and spacing and the scale hs(lgp).
	''' </summary>
	Public Function Moji_Wide(ByVal moji As String, ByVal Moji_No As Short, ByVal Group_No As Short) As Double
		Dim i As Short
		Dim mojiCount As Short
		For i = 1 To Len(moji)
			mojiCount = mojiCount + 1
			'UPGRADE_WARNING: オブジェクト StrConv() の既定のプロパティをロックしてください。 詳細については、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'をクリックしてください。
			Select Case Mid(moji, i, 1)
				Case vbCr, vbLf, "\", vbTab
					
				' A character equal to its own wide conversion is already full-width, so it gets a
				' second count.
				Case StrConv(Mid(moji, i, 1), VbStrConv.Wide)
					mojiCount = mojiCount + 1
			End Select
		Next 
		' Example: "A12" has n = 3; with width 3, spacing 0.5 and scale 1 the result is (3*3 +
		' 2*0.5)*1/2 = 5.
		Moji_Wide = (mojiCount * Val(hcw(Moji_No)) + (mojiCount - 1) * Val(hcd(Moji_No))) * Val(hs(lgp)) / 2
	End Function
	
	''' <summary>
	''' Writes a cn and a cc header line, then one ch line per location, numbered consecutively from
	''' the value in TextBox2.
	''' </summary>
	Public Sub Write_Moji()

		Dim strTextSymbol As String
		Dim dblSymbolWide As Double
		Dim shotLoopCount As Short
		Dim strTextAngle0 As String
		Dim strTextAngle1 As String
		Dim shotContinuCount As Short
		strTextAngle0 = ""
		strTextAngle1 = ""


		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
			strTextSymbol = TextBox1.Text
		Else
			strTextSymbol = ""
		End If
		
		shotContinuCount = CShort(Val(TextBox2.Text))

		strWriteBuff.Append("cn" & ComboBox4.SelectedIndex + 1 & vbCrLf)
		strWriteBuff.Append("cc" & ComboBox3.SelectedIndex & vbCrLf)

		lngCount = UBound(dblX)
		dblMaxCount = UBound(dblX)
		ProgressBar1.Maximum = lngCount
		' The loop counter is a Short, so the location count must stay within the Short range.
		For shotLoopCount = 1 To lngCount
			dblSymbolWide = Moji_Wide(strTextSymbol & (Val(TextBox2.Text) + shotLoopCount - 1), ComboBox4.SelectedIndex + 1, lgp)
			' ComboBox1 picks which of the two fields carries the text length and its sign: +first
			' field for -1 or 0, +second for 1, -first for 2, -second for 3; the other field is
			' "0" after Trim.
			Select Case ComboBox1.SelectedIndex
				Case - 1, 0
					strTextAngle0 = dblSymbolWide
					strTextAngle1 = " 0 "
				Case 1
					strTextAngle0 = " 0 "
					strTextAngle1 = dblSymbolWide
				Case 2
					strTextAngle0 = -dblSymbolWide
					strTextAngle1 = " 0 "
				Case 3
					strTextAngle0 = " 0 "
					strTextAngle1 = -dblSymbolWide
			End Select

			' Each output line holds X, Y, the two fields chosen above, then a quote followed by
			' the optional symbol and the number.
			strWriteBuff.Append("ch " & dblX(shotLoopCount) & " " & dblY(shotLoopCount) & " " & Trim(strTextAngle0) & " " & Trim(strTextAngle1) & " " & ControlChars.Quote & strTextSymbol & (Val(TextBox2.Text) + shotLoopCount - 1) & vbCrLf)
			ProgressBar1.Value = shotLoopCount	
		Next 
		' After the loop the counter is one past lngCount. With a start of 5 and 3 locations: 5 +
		' 4 - 2 = 7, the last number written.
		lngEndCount = Val(TextBox2.Text) + shotLoopCount - 2
		
		
	End Sub
	
	''' <summary>
	''' Quicksort of dblArray between lngStart and lngEnd that applies every move to dblArray_S as
	''' well, keeping the pairs aligned. It is not stable, so the order among equal keys is not
	''' kept.
	''' </summary>
	Public Sub DblSort(ByRef dblArray() As Double, ByRef dblArray_S() As Double, ByVal lngStart As Integer, ByVal lngEnd As Integer)
		
		
		Dim lngLeft As Integer
		Dim lngRight As Integer
		Dim lngCenter As Integer
		Dim dblCenterArray As Double
		Dim dblCenterArray_S As Double
		Dim dblWork As Double
		Dim dblWork_S As Double
		
		
		
		'キーとなる中央の値を求める
		If lngStart >= lngEnd Then Exit Sub
		' The middle element is the pivot and is parked at lngStart. Example: [3,1,2] takes pivot
		' 1, partitions to [1,3,2], and the recursion finishes as [1,2,3].
		lngCenter = (lngStart + lngEnd) \ 2
		dblCenterArray = dblArray(lngCenter) 'キーとなる値
		dblCenterArray_S = dblArray_S(lngCenter)
		'キーとなる値を先頭の要素に移動
		dblArray(lngCenter) = dblArray(lngStart)
		dblArray_S(lngCenter) = dblArray_S(lngStart)
		
		'キーとなる値より小さい値を前半に集める
		lngLeft = lngStart
		
		'UPGRADE_WARNING: 構造体 lngRight の既定のプロパティを解決するには、'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"' をクリックしてください。
		For lngRight = lngStart + 1 To lngEnd
			' Elements smaller than the pivot are moved left of lngLeft; equal ones stay on the
			' right side.
			If dblArray(lngRight) < dblCenterArray Then 'キーとなる値より小さい値を発見
				lngLeft = lngLeft + 1
				dblWork = dblArray(lngLeft)
				dblWork_S = dblArray_S(lngLeft)
				dblArray(lngLeft) = dblArray(lngRight) '小さい値を左におく
				dblArray_S(lngLeft) = dblArray_S(lngRight)
				dblArray(lngRight) = dblWork
				dblArray_S(lngRight) = dblWork_S
			End If
		Next 
		' Moves the pivot to lngLeft, its final position, before recursing on each side of it.
		dblArray(lngStart) = dblArray(lngLeft)
		dblArray(lngLeft) = dblCenterArray '中央の値と入れ替える
		dblArray_S(lngStart) = dblArray_S(lngLeft)
		dblArray_S(lngLeft) = dblCenterArray_S '中央の値と入れ替える
		
		' 前後に分割してクイックソート
		Call DblSort(dblArray, dblArray_S, lngStart, lngLeft - 1)
		Call DblSort(dblArray, dblArray_S, lngLeft + 1, lngEnd)
		
	End Sub
	

	'UPGRADE_WARNING: イベント en_ren.FormClosed は、コントロールが破棄された後にトリガされることがあります。クリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub en_ren_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		Call Windows.Forms.Application.Exit()
	End Sub
	
	''' <summary>
	''' Sorts by X (RadioButton1) or by Y, ascending unless RadioButton4 is off, in which case both
	''' arrays are reversed. Runs of equal primary values are then sorted on the other axis, since
	''' DblSort does not keep tie order.
	''' </summary>
	Public Sub Second_Sort()
		Dim blnRunOpen As Boolean
		Dim blnRunReady As Boolean
		Dim Count As Short
		Dim start_No As Short
		Dim end_No As Short
		If RadioButton1.Checked = True Then
			Call DblSort(dblX, dblY, 1, UBound(dblX))
			If RadioButton4.Checked = True Then
			Else
				Call DataSwap(dblX, 1, UBound(dblX))
				Call DataSwap(dblY, 1, UBound(dblX))
			End If
		Else
			Call DblSort(dblY, dblX, 1, UBound(dblX))
			If RadioButton4.Checked = True Then
			Else
				Call DataSwap(dblY, 1, UBound(dblX))
				Call DataSwap(dblX, 1, UBound(dblX))
			End If
		End If
		' Walks the sorted list for runs of equal primary values and sorts each run on the other
		' axis. start_No is the run start and end_No its last equal index.
		If RadioButton8.Checked = True Then
			
			' The radio handlers pair RadioButton8 with Y as primary, so here runs of equal Y are
			' sorted by X. Example: Y = [1,1,2] closes a run at Count 3 and sorts entries 1..2.
			For Count = 1 To UBound(dblY) 'line_data_max

				
				Select Case Count
					Case 1
						start_No = 1
					Case Else
						If dblY(start_No) = dblY(Count) Then
							end_No = Count
							blnRunOpen = True
						ElseIf blnRunOpen = True Then 
							If start_No <> end_No Then blnRunReady = True
						Else
							' A value that starts no run is where the next run may start.
							start_No = Count
						End If
				End Select
				' Closes a run that reaches the last entry, since no later unequal value will end
				' it.
				If Count = UBound(dblX) AndAlso blnRunOpen = True Then blnRunReady = True
				If blnRunReady = True Then
					blnRunOpen = False 'フラグクリア 'X値が同じ要素が連続である場合
					
					Call DblSort(dblX, dblY, start_No, end_No) 'データの並べ替え
					If RadioButton6.Checked = True Then
					Else
						' Only dblX is reversed because every Y in the run is equal, so the pairs
						' still match.
						Call DataSwap(dblX, start_No, end_No) 'データの並べ替え
					End If
					start_No = Count 'ループカウントをX値が同じ要素が連続にセットする
					blnRunReady = False
				End If
			Next Count
		Else
			' Mirror of the branch above with X as the primary axis: runs of equal X are sorted by
			' Y.
			For Count = 1 To UBound(dblY) 'line_data_max
				
				
				Select Case Count
					Case 1
						start_No = 1
					Case Else
						If dblX(start_No) = dblX(Count) Then
							end_No = Count
							blnRunOpen = True
						ElseIf blnRunOpen = True Then 
							If start_No <> end_No Then blnRunReady = True
						Else
							' A value that starts no run is where the next run may start.
							start_No = Count
						End If
				End Select
				If Count = UBound(dblX) AndAlso blnRunOpen = True Then blnRunReady = True
				If blnRunReady = True Then
					blnRunOpen = False 'フラグクリア 'X値が同じ要素が連続である場合
					Call DblSort(dblY, dblX, start_No, end_No) 'データの並べ替え
					
					If RadioButton6.Checked = True Then
					Else
						Call DataSwap(dblY, start_No, end_No) 'データの並べ替え
					End If
					start_No = Count 'ループカウントをX値が同じ要素が連続にセットする
					blnRunReady = False
				End If
			Next Count
		End If
		
	End Sub
	
	''' <summary>
	''' Reverses the range in place by swapping ends toward the middle. For 1..5 it swaps (1,5) and
	''' (2,4) and leaves 3.
	''' </summary>
	Public Sub DataSwap(ByRef dblArray() As Double, ByVal lngStart As Integer, ByVal lngEnd As Integer)
		Dim Count As Short
		For Count = 0 To Int((lngEnd + 1 - lngStart) / 2) - 1
			Swap(dblArray(lngStart + Count), dblArray(lngEnd - Count))
		Next 
	End Sub
	
	Private Sub Swap(ByRef dbl1 As Double, ByRef dbl2 As Double)
		Dim dblWork As Double
		dblWork = dbl1
		dbl1 = dbl2
		dbl2 = dblWork
	End Sub
	
	''' <summary>
	''' Validates input, collects locations, offers to stop on duplicates, then sorts, writes
	''' temp.txt and saves the settings.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		Dim UP As Integer
		Dim lngLoopCount As Long
		Dim DblError_str As String = ""
		
		If inputCheck() = False Then
			MsgBox(err_mes(intErrorNO), MsgBoxStyle.Exclamation, Text)
		Else
			Call Get_jwc_temp()
			If UBound(dblX) = 0 Then
				If CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked Then
					DblError_str = "円が存在しません。" & "範囲選択からやり直してください。"
				End If
				If CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked Then
					DblError_str = "点が存在しません。" & "範囲選択からやり直してください。"
				End If
				' When both boxes are checked this message replaces the two above, because the
				' last assignment wins.
				If CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked And CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked Then
					DblError_str = "円、または点が存在しません。" & "範囲選択からやり直してください。"
				End If
				
				MsgBox(DblError_str, MsgBoxStyle.Critical, Text)
				Call Windows.Forms.Application.Exit()
			Else
				If Center_Check() = True Then
					Dim Msg_Result As DialogResult
					Msg_Result = MessageBox.Show("円の重複がありました。このまま続けますか？", "円の重複！！", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
					' No is the default button. Choosing it writes an "lc9" line and one "0 0 x y"
					' line per duplicate to temp.txt in place of the numbering.
					If Msg_Result = DialogResult.No Then
						strError.Append("lc9" & vbCrLf)
						For lngLoopCount = 1 To UBound(dblErrorX)
							strError.Append("0 0 " & dblErrorX(lngLoopCount) & " " & dblErrorY(lngLoopCount) & vbCrLf)

						Next
						UP = FreeFile
						Try
							FileOpen(UP, strOutPutFoldName & "temp.txt", OpenMode.Output, OpenAccess.Default, OpenShare.LockReadWrite)
							PrintLine(UP, strError.ToString)
						Catch fileEx As FileNotFoundException
						Finally
							FileClose(UP)
							Me.Close()
						End Try
						' Leaves before Save_setting, so settings and lngEndCount are not updated
						' on this path.
						Exit Sub

					Else
						Call Second_Sort()
						Call Write_Moji()
						
						
						UP = FreeFile
						Try
							FileOpen(UP, strOutPutFoldName & "temp.txt", OpenMode.Output, OpenAccess.Default, OpenShare.LockReadWrite)
							PrintLine(UP, strWriteBuff.ToString)
							
							' FileClose without arguments closes every file opened with FileOpen.
							FileClose()
							MessageBox.Show("　　　　　     " & dblMaxCount & "   ヶ所処理しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
						Catch fileEx As FileNotFoundException
							
						End Try
					End If
				Else

					Call Second_Sort()
					Call Write_Moji()
					

					UP = FreeFile
					Try
						FileOpen(UP, strOutPutFoldName & "temp.txt", OpenMode.Output, OpenAccess.Default, OpenShare.LockReadWrite)
						PrintLine(UP, strWriteBuff.ToString)
						FileClose()

						MessageBox.Show("　　　　　     " & dblMaxCount & "   ヶ所処理しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
					Catch fileEx As FileNotFoundException
						
					End Try
				End If
				' Reached only on the two numbering paths, so lngEndCount is saved only after
				' numbers have been written.
				Call Save_setting()
				Call Me.Close()
			End If
		End If
	End Sub
	
	''' <summary>
	''' RadioButton1 and 7 are kept checked together, as are RadioButton2 and 8, so the primary axis
	''' also sets the axis used for tie runs.
	''' </summary>
	Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
		If RadioButton1.Checked = True Then
			RadioButton8.Checked = False
			RadioButton7.Checked = True
		End If
	End Sub
	
	Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
		If RadioButton2.Checked = True Then
			RadioButton7.Checked = False
			RadioButton8.Checked = True
		End If
	End Sub
	
	Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
		If RadioButton8.Checked = True Then
			RadioButton1.Checked = False
			RadioButton2.Checked = True
		End If
	End Sub
	
	Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
		If RadioButton7.Checked = True Then
			RadioButton2.Checked = False
			RadioButton1.Checked = True
		End If
	End Sub
	
	Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
		If CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked Then
			TextBox1.Enabled = True
		Else
			TextBox1.Enabled = False
		End If
	End Sub
	
	Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
		
	End Sub

	''' <summary>
	''' And binds tighter than Or, so characters from space up to "/" and anything above "9" are
	''' rejected; control keys such as Backspace, which are below space, still pass.
	''' </summary>
	Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
		'数字とコントロールキー以外の場合には、
		'e.Handledをtrueにし、KeyPressイベントをキャンセルする
		If e.KeyChar >= " "c And e.KeyChar < "0"c Or e.KeyChar > "9"c Or e.KeyChar = "/"c Then
			Beep()
			e.Handled = True
		End If

	End Sub

	''' <summary>
	''' Writes one value per line in a fixed order that Load_Setting reads back line by line; any
	''' change must be made in both.
	''' </summary>
	Private Sub Save_setting()
		Dim fp As Short
		Try
			'ファイル番号取得
			fp = FreeFile()

			'ファイルオープン
			FileOpen(fp, strFoldName & "en_ren.dat", OpenMode.Output, OpenAccess.Write)

			'書き込み
			PrintLine(fp, Me.Text)
			PrintLine(fp, TextBox1.Text)
			PrintLine(fp, TextBox2.Text)
			PrintLine(fp, CheckBox1.CheckState)
			PrintLine(fp, CheckBox2.CheckState)
			PrintLine(fp, CheckBox3.CheckState)
			PrintLine(fp, CheckBox4.CheckState)
			PrintLine(fp, ComboBox1.SelectedIndex)
			PrintLine(fp, ComboBox3.SelectedIndex)
			PrintLine(fp, ComboBox4.SelectedIndex)
			PrintLine(fp, RadioButton1.Checked)
			PrintLine(fp, RadioButton2.Checked)
			PrintLine(fp, RadioButton3.Checked)
			PrintLine(fp, RadioButton4.Checked)
			PrintLine(fp, RadioButton5.Checked)
			PrintLine(fp, RadioButton6.Checked)
			PrintLine(fp, RadioButton7.Checked)
			PrintLine(fp, RadioButton8.Checked)
			PrintLine(fp, lngEndCount)

			

		Catch fnfe As FileNotFoundException
			FileClose(fp)


		Catch ex As Exception
			MessageBox.Show(ex.Message, Me.Text)
		Finally
			FileClose(fp)

		End Try

		

	End Sub
	
	''' <summary>
	''' Restores the form from en_ren.dat. The file is used only when its first line contains the
	''' phrase checked below, which Save_setting writes from the form title.
	''' </summary>
	Private Sub Load_Setting()
		Dim fp As Short
		Dim buff As String

		Try
			'ファイル番号取得
			fp = FreeFile()

			'ファイルオープン
			FileOpen(fp, strFoldName & "en_ren.dat", OpenMode.Input, OpenAccess.Read)
			buff = LineInput(fp)
			'ファイル読み込み
			If InStr(buff, "円に連番") = 0 Then
				Exit Sub
				
			End If
			buff = LineInput(fp)
			TextBox1.Text = buff '文字記号
			buff = LineInput(fp)
			TextBox2.Text = buff
			buff = LineInput(fp)
			CheckBox1.CheckState = Val(buff)
			buff = LineInput(fp)
			CheckBox2.CheckState = Val(buff)
			buff = LineInput(fp)
			CheckBox3.CheckState = Val(buff)
			buff = LineInput(fp)
			' Setting CheckBox4 here fires its handler before lngEndCount is read, which is why
			' Load sets TextBox2 again afterwards.
			CheckBox4.CheckState = Val(buff)
			buff = LineInput(fp)
			ComboBox1.SelectedIndex = Val(buff)
			buff = LineInput(fp)
			ComboBox3.SelectedIndex = Val(buff)
			buff = LineInput(fp)
			ComboBox4.SelectedIndex = Val(buff)
			buff = LineInput(fp)
			' Each assignment fires the pairing handlers, so a later line can change a button set
			' by an earlier one.
			RadioButton1.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton2.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton3.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton4.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton5.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton6.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton7.Checked = CBool(buff)
			buff = LineInput(fp)
			RadioButton8.Checked = CBool(buff)
			buff = LineInput(fp)
			lngEndCount = Val(buff)

		Catch fnfe As FileNotFoundException
			Dim strError As String
			strError = "初期設定ファイル 【 " & strFoldName & "en_ren.dat 】 がありません。" & vbCrLf & vbCrLf & "【 " & strFoldName & "en_ren.exe 】 と同じフォルダに【 en_ren.dat 】が必要です。"
			MessageBox.Show(strError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			FileClose(fp)
		Catch ee As EndOfStreamException
			FileClose(fp)
		Catch d1 As DirectoryNotFoundException
			FileClose(fp)
		Catch d2 As DriveNotFoundException
			FileClose(fp)

		Catch ex As Exception
			MessageBox.Show(ex.Message, Me.Text)
		Finally
			FileClose(fp)

		End Try

	End Sub
	''' <summary>
	''' When checked, numbering continues from the last saved number; when unchecked, it restarts at
	''' 1.
	''' </summary>
	Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
		If CheckBox4.Checked = True Then
			TextBox2.Text = lngEndCount + 1
		Else
			TextBox2.Text = 1
		End If
	End Sub

End Class

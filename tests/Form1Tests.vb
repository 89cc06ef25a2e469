<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test writes a drawing and optional settings into a fresh folder through FormRun, runs Form1
''' and reads back temp.txt, the messages and en_ren.dat; runs are serialised because each one
''' changes the process's current directory.
''' </summary>
Public Class Form1Tests
	Const Header As String = "hq" & vbCrLf & "hs 1 1 1 1 1 1 1 1 1 1 1 1 1 1 1 1" & vbCrLf &
		"hcw 2 2.5 3 4 5 6 7 8 9 10" & vbCrLf & "hch 2 2.5 3 4 5 6 7 8 9 10" & vbCrLf &
		"hcd 0 0 0.5 0.5 0.5 0.5 1 1 1 1" & vbCrLf & "lg0" & vbCrLf
	''' <summary>
	''' Only the two plain "ci x y 5" lines are numbered; the longer "ci 50 50 20 0 90 1" line never
	''' shows up in the output, and a drawing holding only it counts as having no circle.
	''' </summary>
	Const Drawing As String = Header & "ci 30 10 5" & vbCrLf & "ci 10 20 5" & vbCrLf &
		"ci 50 50 20 0 90 1" & vbCrLf & "pt 40 20" & vbCrLf

	''' <summary>The en_ren.dat that ships beside the program, one value a line.</summary>
	Private Shared Function Shipped() As String()
		' The output folder must hold a copy of en_ren.dat, since every test reads its lines by
		' index.
		Return File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "en_ren.dat"))
	End Function

	Private Shared Function Circles(ParamArray centres As String()) As String
		' Each centre "x y" becomes a radius-5 circle, so "10 10" gives "ci 10 10 5".
		Return Header & String.Concat(centres.Select(Function(c) "ci " & c & " 5" & vbCrLf))
	End Function

	<Fact>
	Public Sub StartRestoresSettingsOrWarnsWithoutThem()
		Dim stored = Shipped()
		' Overwrites shipped values by index before writing them out, so the form must load these
		' into its controls on start, with no message box.
		stored(1) = "Q" : stored(3) = " 1 " : stored(9) = " 5 " : stored(10) = "False" : stored(11) = "True" : stored(16) = "False" : stored(17) = "True"
		Dim restored As New FormRun(Drawing, stored)
		restored.Run(Sub(form)
						 Assert.Equal("Q", form.TextBox1.Text)
						 Assert.True(form.TextBox1.Enabled)
						 Assert.Equal(5, form.ComboBox4.SelectedIndex)
						 Assert.True(form.RadioButton2.Checked)
						 Assert.True(form.RadioButton8.Checked)
					 End Sub, click:=False)
		Assert.Empty(restored.Messages)

		Dim missing As New FormRun(Drawing)
		missing.Run(click:=False)
		' With no en_ren.dat the form still opens but raises exactly one box, whose text names the
		' file.
		Assert.Contains("en_ren.dat", Assert.Single(missing.Messages))
	End Sub

	<Fact>
	Public Sub NumbersCirclesAndSavesTheLastNumber()
		Dim run As New FormRun(Drawing, Shipped())
		run.Run()
		' Two leading lines, then one "ch" line per circle sorted by x: (10,20) before (30,10),
		' numbered 1 and 2.
		Assert.Equal({"cn3", "cc4", "ch 10 20 1.5 0 ""1", "ch 30 10 1.5 0 ""2"}, run.Output())
		Assert.Contains(" 2 ", Assert.Single(run.Messages))
		Dim saved = run.Settings()
		Assert.Equal(Shipped()(0), saved(0))
		' Index 18 ends up holding the last number written, here 2.
		Assert.Equal(2, Val(saved(18)))
	End Sub

	<Fact>
	Public Sub NumbersPointsAloneOrWithCircles()
		Dim points As New FormRun(Drawing & "pt 0 0" & vbCrLf, Shipped())
		points.Run(Sub(form)
					   form.CheckBox2.Checked = False
					   form.CheckBox3.Checked = True
				   End Sub)
		' Skip(2) drops the two leading lines; with circles off only points are numbered, so (0,0)
		' and (40,20) get 1 and 2.
		Assert.Equal({"ch 0 0 1.5 0 ""1", "ch 40 20 1.5 0 ""2"}, points.Output().Skip(2))

		Dim both As New FormRun(Drawing, Shipped())
		both.Run(Sub(form) form.CheckBox3.Checked = True)
		Assert.Equal({"ch 10 20 1.5 0 ""1", "ch 30 10 1.5 0 ""2", "ch 40 20 1.5 0 ""3"}, both.Output().Skip(2))
	End Sub

	<Theory>
	<InlineData("30 10|10 20|10 10", False, False, False, "10 10|10 20|30 10")>
	<InlineData("10 0|20 0|30 5|30 1", False, False, False, "10 0|20 0|30 1|30 5")>
	<InlineData("30 10|10 20|10 10", False, True, True, "30 10|10 20|10 10")>
	<InlineData("10 0|5 9|20 0", True, False, True, "20 0|10 0|5 9")>
	Public Sub SortsByFirstThenSecondCondition(centres As String, firstY As Boolean, firstDown As Boolean, secondDown As Boolean, expected As String)
		' Centres are given as "x y|x y…", and the expected order compares only each output line's
		' x and y.
		Dim run As New FormRun(Circles(centres.Split("|"c)), Shipped())
		run.Run(Sub(form)
					form.RadioButton2.Checked = firstY
					form.RadioButton3.Checked = firstDown
					form.RadioButton5.Checked = secondDown
				End Sub)
		' Fields 1 and 2 of "ch x y …" are the centre, so the line is reduced to "x y".
		Dim order = run.Output().Skip(2).Select(Function(line) String.Join(" ", line.Split(" "c), 1, 2))
		' In the last case y sorts first ascending; ties at y=0 fall to x descending, giving 20 0
		' before 10 0.
		Assert.Equal(expected.Split("|"c), order)
	End Sub

	<Fact>
	Public Sub WritesTheChosenTextOptions()
		Dim chosen As New FormRun(Circles("10 10") & "cc2" & vbCrLf, Shipped())
		chosen.Run(Sub(form)
					   form.CheckBox1.Checked = True
					   form.TextBox2.Text = "5"
					   form.ComboBox4.SelectedIndex = 4
					   form.ComboBox3.SelectedIndex = 6
					   form.ComboBox1.SelectedIndex = 1
				   End Sub)
		Assert.Equal({"cn5", "cc2", "ch 10 10 0 5.25 ""P5"}, chosen.Output())

		Dim turned As New FormRun(Circles("10 10"), Shipped())
		turned.Run(Sub(form)
					   form.ComboBox4.SelectedIndex = 0
					   form.ComboBox3.SelectedIndex = 6
					   form.ComboBox1.SelectedIndex = 2
				   End Sub)
		' Other combo choices change the two numbers after the centre to -1 0 and drop the prefix.
		Assert.Equal({"cn1", "cc6", "ch 10 10 -1 0 ""1"}, turned.Output())
	End Sub

	<Fact>
	Public Sub ContinuesFromTheStoredLastNumber()
		Dim stored = Shipped()
		stored(6) = " 1 " : stored(18) = " 7 "
		Dim run As New FormRun(Drawing, stored)
		' The check inside setUp runs on the form thread; a failure there is rethrown by Run.
		run.Run(Sub(form) Assert.Equal("8", form.TextBox2.Text))
		Assert.Equal({"ch 10 20 1.5 0 ""8", "ch 30 10 1.5 0 ""9"}, run.Output().Skip(2))
		' Numbering went 8 and 9 after stored(6) is set to 1 and stored(18) to 7, and 9 is saved
		' back.
		Assert.Equal(9, Val(run.Settings()(18)))
	End Sub

	<Fact>
	Public Sub DuplicateCentresGoOnOrAreMarked()
		Dim twice = Circles("10 10", "20 20", "10 10")
		Dim goOn As New FormRun(twice, Shipped()) With {.Answer = DialogResult.Yes}
		goOn.Run()
		' Answering Yes keeps the repeated centre: two leading lines plus three "ch" lines, last
		' number 3.
		Assert.Equal(5, goOn.Output().Length)
		Assert.Equal(3, Val(goOn.Settings()(18)))

		Dim marked As New FormRun(twice, Shipped()) With {.Answer = DialogResult.No}
		marked.Run()
		' Answering No writes only a marker for the repeated centre and leaves en_ren.dat exactly
		' as shipped.
		Assert.Equal({"lc9", "0 0 10 10"}, marked.Output())
		Assert.Equal(Shipped(), marked.Settings())
	End Sub

	<Fact>
	Public Sub RefusesIncompleteInput()
		' Each case breaks one input and must yield one box with that text and no temp.txt.
		Dim cases As (Expected As String, SetUp As Action(Of Form1))() = {
			("値の指定が不正です。", Sub(form) form.TextBox2.Text = ""),
			("円または点を選択してください。", Sub(form) form.CheckBox2.Checked = False),
			("値の指定が不正です。", Sub(form)
								   form.CheckBox1.Checked = True
								   form.TextBox1.Text = ""
							   End Sub)}
		For Each refused In cases
			Dim run As New FormRun(Drawing, Shipped())
			run.Run(refused.SetUp)
			Assert.Contains(refused.Expected, Assert.Single(run.Messages))
			Assert.False(File.Exists(Path.Combine(run.Folder, "temp.txt")))
		Next
	End Sub

	''' <summary>
	''' A Nothing drawing means jwc_temp.txt is never written, so the message names that file.
	''' </summary>
	<Theory>
	<InlineData(Nothing, False, "jwc_temp.txt")>
	<InlineData("hs 1 1" & vbCrLf & "hq" & vbCrLf, False, "異常")>
	<InlineData(Header & "ci 50 50 20 0 90 1" & vbCrLf, False, "円が存在しません。")>
	<InlineData(Header, True, "円、または点が存在しません。")>
	Public Sub ReportsADrawingItCannotNumber(drawing As String, withPoints As Boolean, expected As String)
		Dim run As New FormRun(drawing, Shipped())
		run.Run(Sub(form) form.CheckBox3.Checked = withPoints)
		Assert.Contains(run.Messages, Function(text) text.Contains(expected))
		Assert.False(File.Exists(Path.Combine(run.Folder, "temp.txt")))
	End Sub
End Class

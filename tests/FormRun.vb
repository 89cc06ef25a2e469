Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs Form1 the way the CAD program starts it: in a fresh working folder holding jwc_temp.txt
''' (and en_ren.dat where given). A timer answers every message box with Answer and keeps its texts.
''' </summary>
Public Class FormRun
	Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
	Public ReadOnly Messages As New List(Of String)
	Public Answer As DialogResult = DialogResult.OK

	Public Sub New(drawing As String, Optional settings As String() = Nothing)
		Directory.CreateDirectory(Folder)
		If drawing IsNot Nothing Then File.WriteAllText(Path.Combine(Folder, "jwc_temp.txt"), drawing)
		If settings IsNot Nothing Then File.WriteAllLines(Path.Combine(Folder, "en_ren.dat"), settings)
	End Sub

	''' <summary>
	''' Shows Form1 on a thread of its own (the program closes all forms when done), lets setUp set
	''' its controls, then clicks 実行 unless click is False.
	''' </summary>
	Public Sub Run(Optional setUp As Action(Of Form1) = Nothing, Optional click As Boolean = True)
		Dim failure As Exception = Nothing
		Dim worker As New Thread(
			Sub()
				Dim form As Form1 = Nothing
				Dim answerer As New System.Windows.Forms.Timer With {.Interval = 20}
				AddHandler answerer.Tick, AddressOf AnswerBoxes
				Try
					Environment.CurrentDirectory = Folder
					answerer.Start()
					form = New Form1()
					form.Show()
					If setUp IsNot Nothing Then setUp(form)
					If click Then form.Button1.PerformClick()
				Catch ex As Exception
					failure = ex
				Finally
					If form IsNot Nothing AndAlso Not form.IsDisposed Then form.Close()
					answerer.Stop()
				End Try
			End Sub)
		worker.SetApartmentState(ApartmentState.STA)
		worker.Start()
		worker.Join()
		If failure IsNot Nothing Then Throw New Exception("Form1 failed", failure)
	End Sub

	Private Sub AnswerBoxes(sender As Object, e As EventArgs)
		For Each box As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
			If TypeOf box Is Form1 Then Continue For
			' The box's message is not a control: take every string it holds.
			Dim texts = box.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).
				Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(box)))
			Messages.Add(String.Join(vbLf, texts))
			box.DialogResult = Answer
		Next
	End Sub

	Public Function Output() As String()
		Return File.ReadAllLines(Path.Combine(Folder, "temp.txt")).Where(Function(line) line <> "").ToArray()
	End Function

	Public Function Settings() As String()
		Return File.ReadAllLines(Path.Combine(Folder, "en_ren.dat"))
	End Function
End Class

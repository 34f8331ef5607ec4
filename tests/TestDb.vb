Imports System.IO
Imports System.Reflection

''' <summary>
''' Each test runs on a fresh database made from the schema in a temporary folder, which becomes
''' the current folder (Module1's cn opens a relative path). Dialogs are answered by a timer.
''' </summary>
Public MustInherit Class TestDb
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "seltevan-" & Guid.NewGuid().ToString("N"))
    ''' <summary>The texts of the dialogs answered so far.</summary>
    Protected ReadOnly Shown As New List(Of String)
    ''' <summary>The answers the next dialogs get, in order; OK (or Yes) when none is left.</summary>
    Protected ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>The texts the next input boxes get, in order.</summary>
    Protected ReadOnly Inputs As New Queue(Of String)
    Private WithEvents answerer As New Timer() With {.Interval = 50}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        cn.Close()
        answerer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Stop()
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        cn.Close()
        Environment.CurrentDirectory = Path.GetTempPath()
    End Sub

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Shown.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
            Dim box = AllControls(f).OfType(Of TextBox).FirstOrDefault()
            Dim ok = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
            If text Is Nothing AndAlso box IsNot Nothing AndAlso ok IsNot Nothing Then
                box.Text = If(Inputs.Count > 0, Inputs.Dequeue(), "")
                ok.PerformClick()
                Continue For
            End If
            Dim answer = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            If answer = DialogResult.OK AndAlso f.GetType().Name = "MessageBoxForm" AndAlso CStr(text.GetValue(f)).Contains("?") Then answer = DialogResult.Yes
            f.DialogResult = answer
        Next
    End Sub

    ''' <summary>Raises a control's event as a user would, through its On... method.</summary>
    Protected Shared Sub Raise(ByVal control As Object, ByVal onMethod As String, ByVal e As EventArgs)
        Dim t As Type = control.GetType()
        Do Until t.GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) IsNot Nothing
            t = t.BaseType
        Loop
        t.GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(control, {e})
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>A click on a control of a form that is not shown.</summary>
    Protected Shared Sub Click(ByVal control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Puts in the number words that a challan form's Load fills behind the expiry check.</summary>
    Protected Shared Sub FillWords(ByVal form As Form)
        For Each field In {"u| One| Two| Three| Four| Five| Six| Seven| Eight| Nine", "t| Ten| Twenty| Thirty| Fourty| Fifty| Sixty| Seventy| Eighty| Ninety",
                           "teen| Eleven| Twelve| Thirteen| Fourteen| Fifteen| Sixteen| Seventeen| Eighteen| Nineteen"}
            Dim words = field.Split("|"c)
            Dim target = CType(form.GetType().GetField(words(0), BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form), String())
            Array.Copy(words, 1, target, 1, words.Length - 1)
        Next
    End Sub

    Protected Shared Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim opened = cn.State = ConnectionState.Closed
        If opened Then cn.Open()
        Try
            Dim command = OleDb("OleDbCommand", sql, cn)
            For Each v In values
                command.Parameters.AddWithValue("?", v)
            Next
            command.ExecuteNonQuery()
        Finally
            If opened Then cn.Close()
        End Try
    End Sub

    ''' <summary>A new object of the program's own OleDb class (System.Data has one of the same name).</summary>
    Protected Shared Function OleDb(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return Activator.CreateInstance(cn.GetType().Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    Protected Shared Function Rows(ByVal sql As String, ByVal ParamArray values() As Object) As DataRowCollection
        Return Table(sql, values).Rows
    End Function

    Protected Shared Function Table(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim adapter = OleDb("OleDbDataAdapter", sql, cn)
        For Each v In values
            adapter.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim data As New DataSet
        adapter.Fill(data, "t")
        Return data.Tables("t")
    End Function
End Class

''' <summary>
''' Starts Form1 in a new working folder and answers the modal dialogs it opens: each dialog is
''' handed to the next queued answer, or else closed with its first button. The text of every
''' message box is kept in Messages.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected form As Form1
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents dialogTimer As New Timer() With {.Interval = 50}

    Protected Sub Start(ParamArray entries As Form1.AddressEntry())
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        If entries.Length > 0 Then File.WriteAllText("addresses.json", Newtonsoft.Json.JsonConvert.SerializeObject(entries))
        dialogTimer.Start()
        form = New Form1()
        form.Show()
    End Sub

    Protected Shared Function Entry(name As String, address As String, phone As String, category As String, Optional added As Date = Nothing) As Form1.AddressEntry
        Dim result As New Form1.AddressEntry(name, address, phone, category)
        If added <> Nothing Then result.DateAdded = added
        Return result
    End Function

    Protected Sub Answer(answerDialog As Action(Of Form))
        answers.Enqueue(answerDialog)
    End Sub

    ''' <summary>Answers the next dialog with the button of this text.</summary>
    Protected Sub Answer(buttonText As String)
        answers.Enqueue(Sub(dialog) Press(dialog, buttonText))
    End Sub

    ''' <summary>Answers the next file dialog with this file name.</summary>
    Protected Sub AnswerFile(fileName As String, buttonText As String)
        answers.Enqueue(Sub(dialog)
                            dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                            Press(dialog, buttonText)
                        End Sub)
    End Sub

    ''' <summary>The entries that addresses.json in the working folder holds.</summary>
    Protected Shared Function Saved() As List(Of Form1.AddressEntry)
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of Form1.AddressEntry))(File.ReadAllText("addresses.json"))
    End Function

    Protected Function Rows() As String()
        Return form.lstAddresses.Items.Cast(Of Object)().Select(Function(row) row.ToString()).ToArray()
    End Function

    Protected Shared Sub Press(dialog As Form, buttonText As String)
        dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = buttonText).PerformClick()
    End Sub

    Private Sub dialogTimer_Tick(sender As Object, e As EventArgs) Handles dialogTimer.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open.Modal AndAlso Not answered.Contains(open))
        If dialog Is Nothing Then Return
        answered.Add(dialog)
        ' Mono's message box draws its text itself and keeps it in this field.
        Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(dialog)))
        If answers.Count > 0 Then
            answers.Dequeue()(dialog)
        Else
            dialog.Controls.OfType(Of Button)().First().PerformClick()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then form.Close()
        dialogTimer.Dispose()
    End Sub

End Class

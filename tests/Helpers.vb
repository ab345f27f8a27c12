Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Sets up the data folder and answers the program's modal dialogs.</summary>
Module Helpers

    Public ReadOnly Education As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/Education"
    Public ReadOnly SrcDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src"))

    ''' <summary>A fresh data folder holding only the default input, and no screen left open.</summary>
    Public Sub FreshFolder()
        CloseAll()
        If Directory.Exists(Education) Then Directory.Delete(Education, True)
        Directory.CreateDirectory(Education)
        File.Copy(Path.Combine(SrcDir, "NL5-0.DNL"), Path.Combine(Education, "NL5-0.DNL"))
        stopflag = False
    End Sub

    ''' <summary>Closes every screen without ending the process (endflag False).</summary>
    Public Sub CloseAll()
        endflag = False
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        My.Forms.Form1 = Nothing
        My.Forms.Form2 = Nothing
        My.Forms.Form3 = Nothing
        My.Forms.Form8 = Nothing
        Application.DoEvents()
    End Sub

    ''' <summary>Calls a form's private handler as its event would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, New Object() {target, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Runs an action; each modal window it opens is answered by answer (or closed), and
    ''' the text of its caption and message is returned.</summary>
    Public Function WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso Not known.Contains(f) Then
                                       known.Add(f)
                                       Dim msg As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       seen.Add(f.Text & "|" & If(msg Is Nothing, "", CStr(msg.GetValue(f))))
                                       If answer IsNot Nothing Then answer(f) Else f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Answers a file dialog as a user does: types the name and presses its Save or Open
    ''' button. Any other window is closed.</summary>
    Public Sub TypeFileName(ByVal d As Form, ByVal name As String)
        Dim box As ComboBox = d.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        If box Is Nothing Then d.Close() : Return
        box.Text = name
        d.AcceptButton.PerformClick()
    End Sub

    Public Sub WriteFile(ByVal name As String, ByVal text As String)
        File.WriteAllText(Path.Combine(Education, name), text)
    End Sub

    ''' <summary>The fields of a file that put_kekka wrote: four lines of 40, then the fifth with
    ''' iK(1..N), κz, αz and the rest.</summary>
    Public Function Fields(ByVal name As String) As String()()
        Return File.ReadAllLines(Path.Combine(Education, name)).Select(Function(l) l.Split(","c).Select(Function(x) x.Trim(""""c)).ToArray()).ToArray()
    End Function

    Public Function Kz(ByVal name As String) As Double
        Dim f = Fields(name)
        Return Val(f(4)(CInt(Val(f(0)(3)))))
    End Function

    ''' <summary>The effective index κz/k0.</summary>
    Public Function Neff(ByVal name As String) As Double
        Return Kz(name) * Val(Fields(name)(0)(4)) / 1000000.0 / (2 * Math.PI)
    End Function

    ''' <summary>Opens the input screen as 新規計算 does, on a fresh data folder unless told
    ''' otherwise.</summary>
    Public Function InputScreen(Optional ByVal fresh As Boolean = True) As Form2
        If fresh Then FreshFolder()
        My.Forms.Form2.Visible = True
        Application.DoEvents()
        Return My.Forms.Form2
    End Function

    ''' <summary>Writes an input with the given core thickness (µm) as NL5-0.DNL, opens the input
    ''' screen and runs the calculation as 計算実行 does.</summary>
    Public Sub Calculate(Optional ByVal core As String = " .2")
        FreshFolder()
        Dim lines() As String = File.ReadAllLines(Path.Combine(Education, "NL5-0.DNL"))
        lines(3) = lines(3).Replace(""" .2""", """" & core & """")
        File.WriteAllLines(Path.Combine(Education, "NL5-0.DNL"), lines)
        Raise(InputScreen(False), "Command31_Click")
        Application.DoEvents()
    End Sub

End Module

''' <summary>Stands where the plot routines expect a Graphics (they call it late-bound) and keeps
''' the strings they write and the x of each end of the lines they draw.</summary>
Public Class TextRecorder
    Public ReadOnly Strings As New List(Of String)
    Public ReadOnly LineX As New List(Of Single)

    Public Sub DrawString(ByVal s As Object, ByVal font As Object, ByVal brush As Object, ByVal x As Object, ByVal y As Object)
        Strings.Add(CStr(s))
    End Sub

    Public Sub Clear(ByVal color As Object)
    End Sub

    Public Sub DrawLine(ByVal pen As Object, ByVal x1 As Object, ByVal y1 As Object, ByVal x2 As Object, ByVal y2 As Object)
        LineX.Add(CSng(x1))
        LineX.Add(CSng(x2))
    End Sub

    Public Sub DrawRectangle(ByVal pen As Object, ByVal x As Object, ByVal y As Object, ByVal w As Object, ByVal h As Object)
    End Sub

    Public Sub DrawEllipse(ByVal pen As Object, ByVal x As Object, ByVal y As Object, ByVal w As Object, ByVal h As Object)
    End Sub
End Class

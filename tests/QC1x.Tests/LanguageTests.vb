Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports QC1x

' The first-run language choice: with no ini in the data folder, Set_Path (the main window's
' start) reads the settings, load_Configfile asks for the language in the Language dialog, saves
' the ini and loads the texts. The class runs in a process of its own, so the dialog opens here
' for the first time, as on the program's first start.
Public Class LanguageTests

    Private Shared Function M(form As Object, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    <Fact>
    Public Sub First_start_writes_the_language_chosen_to_the_ini_and_switches_the_texts()
        Dim data As String = Path.Combine(Path.GetTempPath(), "qc1x-lang-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(data)
        Module1.QCpath = data & "\"
        Module1.file_Log = Path.Combine(data, "QC.log")
        Dim listed As String = "", seen As String = ""
        Dim err As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Dim t As New Windows.Forms.Timer With {.Interval = 100}
                                 AddHandler t.Tick, Sub()
                                                        For Each w As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                            If Not (w.Modal AndAlso w.Visible) Then Continue For
                                                            seen &= w.GetType().Name & " "
                                                            If w.GetType().Name = "Language" Then
                                                                Dim combo As DevExpress.XtraEditors.ComboBoxEdit = M(w, "ComboBoxEdit1")
                                                                listed = String.Join("|", combo.Properties.Items.Cast(Of Object)())
                                                                combo.SelectedIndex = 1
                                                                CType(M(w, "SimpleButton1"), Button).PerformClick()
                                                            Else
                                                                w.Close()
                                                            End If
                                                        Next
                                                    End Sub
                                 t.Start()
                                 Try
                                     ' The main window's default instance, the one the program's code calls.
                                     Dim forms As Object = GetType(Start).Assembly.GetType("QC1x.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
                                     Dim start As Start = forms.GetType().GetProperty("Start").GetValue(forms)
                                     start.Set_Path()
                                 Catch ex As Exception
                                     err = ex
                                 End Try
                                 t.Stop()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(ui.Join(120000))
        If err IsNot Nothing Then Throw New Exception(err.Message, err)
        Assert.Equal("Language ", seen)
        Assert.Equal("English|Deutsch", listed)
        Assert.Equal(1, Config.Language)
        Assert.Contains("language=1", IO.File.ReadAllText(Module1.file_Ini))
        Assert.Equal("Datei", q(2))
    End Sub

End Class

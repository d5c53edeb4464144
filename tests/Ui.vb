Imports System.Runtime.InteropServices
Imports System.Threading
Imports WindowsApplication1.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each job on a thread of its own, so it gets new default forms (My.Forms is kept per
''' thread), and hands files to Form1 on the command line as the program gets them.
''' </summary>
Module Ui
    <DllImport("__Internal")>
    Private Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv() As IntPtr) As Integer
    End Function

    Public Sub Run(ByVal job As Action)
        Dim oError As Exception = Nothing
        Dim oThread As New Thread(Sub()
                                      Try
                                          job()
                                      Catch ex As Exception
                                          oError = ex
                                      Finally
                                          For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                              oForm.Dispose()
                                          Next
                                      End Try
                                  End Sub)
        oThread.SetApartmentState(ApartmentState.STA)
        oThread.Start()
        oThread.Join()
        If oError IsNot Nothing Then Throw New Exception(oError.Message, oError)
    End Sub

    ''' <summary>
    ''' Starts the main form as the program does, with these arguments on the command line.
    ''' </summary>
    Public Function StartForm1(ByVal ParamArray sArgs() As String) As Form1
        Dim sArgv As New List(Of String) From {GetType(Form1).Assembly.Location}
        sArgv.AddRange(sArgs)
        mono_runtime_set_main_args(sArgv.Count, sArgv.Select(Function(s) Marshal.StringToHGlobalAnsi(s)).ToArray())
        Dim oForm As Form1 = MyProject.Forms.Form1
        oForm.Show()
        Application.DoEvents()
        Return oForm
    End Function

    ''' <summary>
    ''' Makes these files in the folder and starts Form1 with them, with no confirmations.
    ''' </summary>
    Public Function StartWithFiles(ByVal sFolder As String, ByVal ParamArray sNames() As String) As Form1
        For Each sName As String In sNames
            File.WriteAllText(sFolder & sName, "")
        Next
        Dim oForm As Form1 = StartForm1(sNames.Select(Function(s) sFolder & s).ToArray())
        MyProject.Forms.Settings.CheckBox7.Checked = False
        Return oForm
    End Function

    ''' <summary>
    ''' Writes a settings file with these lines where the program looks for it.
    ''' </summary>
    Public Sub WriteSettings(ByVal sFolder As String, ByVal ParamArray sLines() As String)
        Directory.CreateDirectory(sFolder & "FFR Plus")
        File.WriteAllLines(sFolder & "FFR Plus\FastFileRenamerPlus.ini", {"[settings]"}.Concat(sLines))
    End Sub

    ''' <summary>
    ''' A new empty folder, with Windows path separators as the program uses them.
    ''' </summary>
    Public Function NewFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sFolder)
        Environment.SetEnvironmentVariable("LOCALAPPDATA", sFolder)
        Return sFolder.Replace("/", "\") & "\"
    End Function
End Module

''' <summary>
''' Answers the next modal dialog, which would otherwise block the test, from a timer.
''' </summary>
Module Dialogs
    Public Sub WhenModal(ByVal job As Action(Of Form))
        Dim oTimer As New Windows.Forms.Timer With {.Interval = 50}
        Dim oOpen() As Form = Application.OpenForms.Cast(Of Form).ToArray()
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not oOpen.Contains(f))
                                    If oDialog Is Nothing Then Return
                                    oTimer.Dispose()
                                    job(oDialog)
                                End Sub
        oTimer.Start()
    End Sub

    Public Function Controls(ByVal oParent As Control) As IEnumerable(Of Control)
        Return oParent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>
    ''' Clicks the button whose caption, without its access key mark, starts with sCaption.
    ''' </summary>
    Public Sub ClickButton(ByVal oDialog As Form, ByVal sCaption As String)
        Controls(oDialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "").StartsWith(sCaption)).PerformClick()
    End Sub

    ''' <summary>
    ''' Raises the control's or print document's event as the user's mouse or drop, or the
    ''' printing system, would, through its On method.
    ''' </summary>
    Public Sub Raise(ByVal oComponent As System.ComponentModel.Component, ByVal sEvent As String, ByVal oArgs As EventArgs)
        oComponent.GetType().GetMethod("On" & sEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oComponent, {oArgs})
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with this file.
    ''' </summary>
    Public Sub ChooseFile(ByVal sFile As String)
        WhenModal(Sub(oDialog)
                      Controls(oDialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sFile
                      ClickButton(oDialog, If(oDialog.Text.Contains("Save"), "Save", "Open"))
                  End Sub)
    End Sub
End Module

Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's form, its default instance My.Forms.Main, the one that XuLy reads.
''' </summary>
Module Helpers
    Public ReadOnly ConfigFile As String = IO.Path.Combine(Application.StartupPath, "Config.ini")

    Function OpenMain(Optional freshConfig As Boolean = False) As Main
        If freshConfig Then IO.File.Delete(ConfigFile)
        Dim form As Main = Global.AutoImport.My.MyProject.Forms.Main
        form.Show()
        Return form
    End Function

    Sub CloseMain(form As Main)
        form.CloseFile()
        form.Close()
    End Sub

    ''' <summary>Clicks the button, answers the message box it shows and returns its text ("" if none).</summary>
    Function Click(button As Button) As String
        Dim text As String = ""
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.GetType().Name = "MessageBoxForm" Then
                        text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                        f.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Stop()
        Return text
    End Function
End Module

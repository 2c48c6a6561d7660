Imports System.Reflection
Imports System.Windows.Forms

' The tests answer modal dialogs by type, so they run one at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: shows a page in a window, clicks a tile, calls a
''' handler, and answers a modal dialog once it is open.
''' </summary>
Public Module Ui
    Public Function Host(page As Control) As Form
        Dim f As New Form With {.ClientSize = New Drawing.Size(1024, 768)}
        page.Dock = DockStyle.Fill
        f.Controls.Add(page)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Public Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Public Function Run(owner As Object, handler As String, ParamArray args As Object()) As Object
        Return owner.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(owner, args)
    End Function

    ''' <summary>Pumps the window messages until condition holds or the seconds run out.</summary>
    Public Function Wait(condition As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim till = Date.Now.AddSeconds(seconds)
        Do Until condition() OrElse Date.Now > till
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>Runs answer on the first open form of type T, from inside its modal loop.</summary>
    Public Sub Answer(Of T As Form)(answer As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   timer.Stop()
                                   answer(f)
                               End Sub
        timer.Start()
    End Sub
End Module

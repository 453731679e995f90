Imports System.Reflection

''' <summary>
''' Drives the programs' forms: reads their controls by name and answers their message boxes.
''' </summary>
Module Ui

    ''' <summary>A control, menu item or other member of a form, by its name in the designer.</summary>
    Function Part(Of T)(o As Object, name As String) As T
        Const flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim f As FieldInfo = o.GetType().GetField(name, flags)
        If f IsNot Nothing Then Return CType(f.GetValue(o), T)
        Return CType(o.GetType().GetProperty(name, flags).GetValue(o), T)
    End Function

    ''' <summary>Runs act; each message box it opens is read and closed. Returns their texts.</summary>
    Function Answer(act As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    If text IsNot Nothing AndAlso f.Visible Then
                        texts.Add(CStr(text.GetValue(f)))
                        f.DialogResult = DialogResult.OK
                    End If
                Next
            End Sub
        timer.Start()
        Try
            act()
            Application.DoEvents()
        Finally
            timer.Stop()
        End Try
        Return texts
    End Function

End Module

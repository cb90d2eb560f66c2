Imports Microsoft.Win32

''' <summary>
''' Checks that the blue, gray and default skin buttons set RibbonControl's shared ColorScheme and
''' store a code under the user's registry key, and that the next Start reads it back. The codes are
''' "0", "1" and "2"; on restart they return as WindowsXP, Office2003 and Custom, which SchemeColor
''' paints like Blue, Gray and the Color property.
''' </summary>
Public Class SkinTests

    <Fact>
    Public Sub ASkinIsStoredAndRestoredAtTheNextStart()
        Const Key As String = "HKEY_CURRENT_USER\Software\Notepad .NET"
        ' The user's value is kept so that the Finally block can put it back.
        Dim stored As Object = Registry.GetValue(Key, "Skin", Nothing)
        Run(Sub()
                Try
                    Dim window = Start()
                    Click(window.btn_bleu)
                    Assert.Equal("0", Registry.GetValue(Key, "Skin", Nothing))
                    Assert.Equal(mRibbon.ColorScheme.Blue, mRibbon.RibbonControl.ColorScheme)
                    Click(window.btn_gris)
                    Assert.Equal("1", Registry.GetValue(Key, "Skin", Nothing))
                    window.Close()
                    window = Start()
                    Assert.Equal(mRibbon.ColorScheme.Office2003, mRibbon.RibbonControl.ColorScheme)
                    Click(window.btn_bleu)
                    window.Close()
                    window = Start()
                    Assert.Equal(mRibbon.ColorScheme.WindowsXP, mRibbon.RibbonControl.ColorScheme)
                    Click(window.btn_default)
                    Assert.Equal("2", Registry.GetValue(Key, "Skin", Nothing))
                    window.Close()
                    window = Start()
                    Assert.Equal(mRibbon.ColorScheme.Custom, mRibbon.RibbonControl.ColorScheme)
                    ' A restored default skin paints in SystemColors.Control.
                    Assert.Equal(SystemColors.Control, mRibbon.RibbonControl.Color)
                    window.Close()
                Finally
                    ' Only a value that existed before the test is written back.
                    If stored IsNot Nothing Then Registry.SetValue(Key, "Skin", stored)
                End Try
            End Sub)
    End Sub

End Class

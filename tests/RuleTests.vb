''' <summary>The rules that the field click and the saved-expression slots rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub FieldClickSkipsListedFieldsAndStripsPercentOnOverrides()
        Dim UC As New Entry
        UC.ProfileKeys("UCCNC_OSK/IgnoreFields") = "21,300"
        UC.MainFields(232) = "100%"
        UC.MainFields(233) = "9%0"
        UC.MainFields(30) = "5%"
        UC.JogFields(232) = "7%"
        Dim Plugin As UCCNCplugin = Start(UC)
        Dim Seen As String = ""
        Dim Keep As Action(Of PluginForm) = Sub(F)
                                                Seen = F.tbInput.Text
                                                F.btnESC.PerformClick()
                                            End Sub
        ' Main fields 1000 and 216 are skipped without being listed, and 21 and 300 because they
        ' are listed.
        For Each Skipped As Integer In {1000, 216, 21, 300}
            Assert.False(Click(Plugin, Skipped, True, Keep), Skipped.ToString)
        Next
        ' The same number 1000 opens on the jog screen, so the built-in skips apply only to the
        ' main screen.
        Assert.True(Click(Plugin, 1000, False, Keep))
        ' Field 30 keeps its "%"; only the override fields lose it.
        Assert.True(Click(Plugin, 30, True, Keep))
        Assert.Equal("5%", Seen)
        Click(Plugin, 232, True, Keep)
        Assert.Equal("100", Seen)
        ' "9%0" becomes "90", so every "%" is removed, not just a trailing one.
        Click(Plugin, 233, True, Keep)
        Assert.Equal("90", Seen)
        ' Jog field 232 keeps "7%", so the stripping holds only on the main screen.
        Click(Plugin, 232, False, Keep)
        Assert.Equal("7%", Seen)
    End Sub

    <Fact>
    Public Sub FreeSlotSavesWithoutAskingAndIsIgnoredByLoadAndClear()
        Click(Start(New Entry), 2, True, Sub(F)
                                             F.tbInput.Text = "6"
                                             ' Slot 3 is free, so this save asks nothing.
                                             ' Answering No keeps "6" against both the overwrite
                                             ' and the clear.
                                             PickSlot(F, "Save", 3)
                                             F.tbInput.Text = "7"
                                             Using Answer(DialogResult.No)
                                                 PickSlot(F, "Save", 3)
                                             End Using
                                             Using Answer(DialogResult.No)
                                                 PickSlot(F, "Clr", 3)
                                             End Using
                                             Assert.Equal(2, Asked)
                                             ' Slot 3 is stored as key Expression2, one below the
                                             ' slot number.
                                             Assert.Equal("6", PluginForm.MyIni.GetKeyValue("SavedExpressions", "Expression2", ""))
                                             Using Answer(DialogResult.Yes)
                                                 ' Slot 4 was never saved, so Load and Clr ask
                                                 ' nothing even under Yes: Asked stays 2 and the
                                                 ' input keeps "7".
                                                 PickSlot(F, "Load", 4)
                                                 PickSlot(F, "Clr", 4)
                                             End Using
                                             Assert.Equal(2, Asked)
                                             Assert.Equal("7", F.tbInput.Text)
                                             F.btnESC.PerformClick()
                                         End Sub)
    End Sub

End Class

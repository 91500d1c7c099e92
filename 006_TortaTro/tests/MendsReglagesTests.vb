''' <summary>Settings dialogs keep what the user had unless the user changes it.</summary>
Public Class MendsReglagesTests

    ''' <summary>A background turned off stays off when the voice dialog opens; a click on Oui turns it on.</summary>
    <Fact>
    Public Sub FondDeLectureGardeALOuvertureDeConfigurer()
        Run(Sub()
                Global.TortaTro.fond = False
                Formes.ConfigurerVoix = Nothing
                Formes.Editeur.BoutonSon.PerformClick()
                Repondre(Of Global.TortaTro.ConfigurerVoix)(Sub(f)
                                                                Assert.True(f.FondN.Checked)
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Son.ToolStripButtonConfigurer.PerformClick()
                Assert.False(Global.TortaTro.fond)
                Repondre(Of Global.TortaTro.ConfigurerVoix)(Sub(f)
                                                                f.FondO.Checked = True
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Son.ToolStripButtonConfigurer.PerformClick()
                Assert.True(Global.TortaTro.fond)
            End Sub)
    End Sub

End Class

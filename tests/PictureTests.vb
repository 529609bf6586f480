''' <summary>The forms' pictures: designer resources, roof sketches and the naming windows.</summary>
Public Class PictureTests

    <Fact>
    Public Sub SiloFormsOpenWithTheirPictures()
        ' Only these six picture boxes are checked. Each must already hold an image when the form
        ' opens.
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       For Each box As PictureBox In {C(f, "PictureBox1"), C(f, "PictureBox2"), C(f, "PictureBox3"), C(f, "PictureBox6"), C(f, "PictureBox7"), C(f, "PictureBox8")}
                                           Assert.NotNull(box.Image)
                                       Next
                                   End Sub))
    End Sub

    <Fact>
    Public Sub RoofTypeChangesTheSketch()
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       ' Only FrmSkirt gets TxtNSkirt = 1. Every form gets TxtNbot
                                       ' = 1 before the roof radios are set.
                                       If TypeOf f Is FrmSkirt Then C(f, "TxtNSkirt").Text = "1"
                                       C(f, "TxtNbot").Text = "1"
                                       For Each roof As RadioButton In {C(f, "RaBArc"), C(f, "RaBPlate"), C(f, "RaBCone")}
                                           Dim before As Image = C(f, "PictureBox1").Image
                                           ' NotSame compares references, so the sketch must be
                                           ' swapped for a different Image object, not just
                                           ' redrawn.
                                           roof.Checked = True
                                           Assert.NotSame(before, C(f, "PictureBox1").Image)
                                       Next
                                   End Sub))
    End Sub

    <Fact>
    Public Sub ViewButtonsShowFlatAndConeRoofTypes()
        UI.Run(Sub() Silo.EachForm(Sub(f)
                                       C(f, "RaBPlate").Checked = True
                                       ' Each view button opens a FrmPlateName. OpenForms lists
                                       ' them in the order they opened, which is why the titles
                                       ' are expected flat first, then cone.
                                       Silo.Press(C(f, "BtnPLname"))
                                       C(f, "RaBCone").Checked = True
                                       Silo.Press(C(f, "BtnConeName"))
                                       Dim shown = Application.OpenForms.OfType(Of FrmPlateName)().ToArray()
                                       Assert.Equal({"平顶型式", "锥顶型式"}, shown.Select(Function(x) x.Text).ToArray())
                                       For Each w As FrmPlateName In shown
                                           Assert.NotNull(w.PictureBox1.Image)
                                           ' Closing the windows here means the next form's check
                                           ' finds only its own two windows.
                                           w.Close()
                                       Next
                                   End Sub))
    End Sub
End Class

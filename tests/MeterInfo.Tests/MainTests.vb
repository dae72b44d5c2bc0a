Public Class MainTests

    <Fact>
    Public Sub Start_LoadsDefaultsAndStartsTheTrial()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Assert.Equal({"300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "38400", "57600", "115200", "128000"}, frm.lstBaudRate.Items.Cast(Of String))
                  Assert.Equal("9600", frm.lstBaudRate.SelectedItem)
                  Assert.Equal({"0.57", "17", "D", "2448", "47", "Wi-Fi", "Red"}, {MeterInfo.strGreenValue, MeterInfo.strYellowValue, MeterInfo.strNumberFormat, MeterInfo.strSound2_Action, MeterInfo.strSound2_Action_Var, MeterInfo.strSound2_Action_Tag, MeterInfo.strSound1_Action})
                  Assert.True(frm.DecimalNotationToolStripMenuItem.Checked)
                  Assert.Equal(DateAdd(DateInterval.Day, 10, Today).GetHashCode.ToString, RegistryValue("Registration", "Key"))
                  Assert.Equal("Register / Buy Now", frm.RegisteredToolStripMenuItem.Text)
                  Assert.Empty(Messages)
              End Sub)
    End Sub

End Class

''' <summary>
''' Gathers controls of frmMain_USB_REL_16 into arrays that code can index by position: CheckBox1 to
''' CheckBox8 sit at indexes 0 to 7 of myCheckBoxen1, CheckBox9 to CheckBox16 at indexes 0 to 7 of
''' myCheckBoxen2, and txtch1 and txtch2 at indexes 0 and 1 of myChannel.
''' </summary>
Module ControlArray
    Public myCheckBoxen1() As CheckBox = {
        frmMain_USB_REL_16.CheckBox1, frmMain_USB_REL_16.CheckBox2, frmMain_USB_REL_16.CheckBox3, frmMain_USB_REL_16.CheckBox4,
        frmMain_USB_REL_16.CheckBox5, frmMain_USB_REL_16.CheckBox6, frmMain_USB_REL_16.CheckBox7, frmMain_USB_REL_16.CheckBox8
    }
    Public myCheckBoxen2() As CheckBox = {
        frmMain_USB_REL_16.CheckBox9, frmMain_USB_REL_16.CheckBox10, frmMain_USB_REL_16.CheckBox11, frmMain_USB_REL_16.CheckBox12,
        frmMain_USB_REL_16.CheckBox13, frmMain_USB_REL_16.CheckBox14, frmMain_USB_REL_16.CheckBox15, frmMain_USB_REL_16.CheckBox16
    }
    Public myChannel() As TextBox = {
        frmMain_USB_REL_16.txtch1, frmMain_USB_REL_16.txtch2
    }
End Module

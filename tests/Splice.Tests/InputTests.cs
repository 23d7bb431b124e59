/*
 * Picks a splice type, changes one input through its combo box or text box, and reads the model
 * object fetched by name to check that the value reached the intended field and left its
 * neighbours alone. After each change the test types a sound value back.
 */
using System.Linq;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using Xunit;

public class InputTests
{
    [Fact]
    public void PickedGradesReachTheirModels()
    {
        Window.Click("SpliceBConWelded");
        // Index 1 of the electrode and bolt grade combo boxes is expected to map to E70 and A490.
        Window.Get<ComboBox>("SBC_IW_Electrod_ComboBox").SelectedIndex = 1;
        Assert.Equal(ElectrodFu.E70, Window.Get<SBConIWelded>("SBCIWelded").Elec);

        Window.Click("SpliceCConIBoltetBtn");
        Window.Get<ComboBox>("SCC_IB_Tb_ComboBox").SelectedIndex = 1;
        Assert.Equal(BoltTb.A490, Window.Get<SCConIBolted>("SCCIBolted").Tb);
    }

    [Fact]
    public void TypedValuesReachTheirOwnFields()
    {
        Window.Click("SpliceCConIBoltetBtn");
        var column = Window.Get<SCConIBolted>("SCCIBolted");
        double we1 = column.We1;
        Window.Type("SCC_IB_we2_TxtBox", "41");
        Assert.Equal(41, column.We2);
        // Typing into the second web edge box must leave the first one unchanged.
        Assert.Equal(we1, column.We1);
        Window.Type("SCC_IB_we2_TxtBox", "35");

        Window.Click("SpliceBConWelded");
        var steel = Window.Get<Material>("Mat");
        double fy = steel.PlateFy;
        Window.Type("SBC_IW_Fu_TxtBox", "3900");
        Assert.Equal(3900, steel.PlateFu);
        Assert.Equal(fy, steel.PlateFy);
        Window.Type("SBC_IW_Fu_TxtBox", "3700");
    }

    [Fact]
    public void WebBoltCountsThatLeaveNoPitchKeepThePitchSound()
    {
        Window.Click("SpliceCConIBoltetBtn");
        // The count of dismissed messages shows whether the program refused zero bolts across. The
        // box is then expected to hold 4 again.
        int refused = Window.Dismissed(() => Window.Type("SCC_IB_WBoltNAcross_TxtBox", "0"));
        string across = Window.Get<TextBox>("SCC_IB_WBoltNAcross_TxtBox").Text;
        double columnPitch = Window.Get<SCConIBolted>("SCCIBolted").Wa1;
        Window.Type("SCC_IB_WBoltNAcross_TxtBox", "4");

        Window.Click("SpliceBConBoltedBtn");
        string pitch = Window.Get<TextBox>("SBC_IB_Wa1_TxtBox").Text;
        // One bolt row leaves no pitch between rows, so changing the edge distance must leave the
        // pitch box text unchanged.
        Window.Type("SBC_IB_WBoltNy_TxtBox", "1");
        Window.Type("SBC_IB_We1_TxtBox", "40");
        string onePitch = Window.Get<TextBox>("SBC_IB_Wa1_TxtBox").Text;
        Window.Type("SBC_IB_We1_TxtBox", "30");
        Window.Type("SBC_IB_WBoltNy_TxtBox", "4");

        // The assertions come after the restoring lines, so a failure still leaves both splices'
        // boxes as they were.
        Assert.Equal(1, refused);
        Assert.Equal("4", across);
        Assert.True(columnPitch > 0);
        Assert.Equal(pitch, onePitch);
    }

    [Fact]
    public void ClearingRyRestoresItsDefaultWithoutComplaint()
    {
        Window.Click("SpliceBConWelded");
        Window.Type("SBC_IW_Lw_TxtBox", "200");
        // An emptied Ry box must raise no message and bring back 1.2 in both the box and the
        // material.
        int messages = Window.Dismissed(() => Window.Type("SBC_IW_Ry_TxtBox", ""));
        Assert.Equal(0, messages);
        Assert.Equal("1.2", Window.Get<TextBox>("SBC_IW_Ry_TxtBox").Text);
        Assert.Equal(1.2, Window.Get<Material>("Mat").Ry);
        Window.Type("SBC_IW_Lw_TxtBox", "350");
    }
}

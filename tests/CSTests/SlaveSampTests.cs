/*
 * Drives the SlaveSamp form through its named controls as a user would: each test shows a form,
 * types into text boxes, picks combo box items, clicks buttons and checks what the controls show
 * afterwards. The Ui helpers look up controls by name and answer any message box or file dialog an
 * action opens. Most tests start from WithID, because the device buttons stay disabled until
 * btnSetID has been clicked.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;
using static CSTests.Ui;

namespace CSTests
{
    public class SlaveSampTests
    {
        /// <summary>
        /// Returns a shown form on which btnSetID has already been clicked, which is the state the
        /// device tests need. The caller disposes it.
        /// </summary>
        private static SlaveSample.SlaveSamp WithID()
        {
            SlaveSample.SlaveSamp form = new SlaveSample.SlaveSamp();
            form.Show();
            Find<Button>(form, "btnSetID").PerformClick();
            return form;
        }

        /// <summary>
        /// Find uses Single, so a missing or repeated control name throws here instead of clicking
        /// the wrong control.
        /// </summary>
        private static void Click(Form form, string button)
        {
            Find<Button>(form, button).PerformClick();
        }

        /// <summary>
        /// Setting SelectedIndex fires the combo box's selection handlers, as a user's pick would.
        /// </summary>
        private static void Choose(Form form, string combo, int index)
        {
            Find<ComboBox>(form, combo).SelectedIndex = index;
        }

        private static void Type(Form form, string box, string text)
        {
            Find<TextBox>(form, box).Text = text;
        }

        [Fact]
        public void SetIdEnablesTheDeviceButtons()
        {
            using (SlaveSample.SlaveSamp form = new SlaveSample.SlaveSamp())
            {
                form.Show();
                string[] buttons = { "btnStart", "btnStop", "btnReadData", "btnWriteData", "btnReadConfig", "btnWriteConfig" };
                // All six buttons must be disabled before btnSetID is clicked, or the test fails
                // before the click.
                Assert.DoesNotContain(buttons, name => Find<Button>(form, name).Enabled);
                Click(form, "btnSetID");
                Assert.All(buttons, name => Assert.True(Find<Button>(form, name).Enabled));
            }
        }

        [Fact]
        public void ConfigWrittenIsReadBackIntoTheControls()
        {
            // The first form only writes the configuration and is disposed. A second form then
            // reads it back, so the values must be kept outside the first form instance.
            using (SlaveSample.SlaveSamp form = WithID())
            {
                Type(form, "SlaveAdrs", "50");
                Choose(form, "cmbSubAdrsCount", 2);
                Choose(form, "cmbNack", 1);
                Choose(form, "cmbPageSize", 3);
                Type(form, "NackAdrs", "1234");
                Type(form, "WriteCycle", "5");
                Click(form, "btnWriteConfig");
            }
            using (SlaveSample.SlaveSamp form = WithID())
            {
                Click(form, "btnReadConfig");
                Assert.Equal("50", Find<TextBox>(form, "SlaveAdrs").Text);
                Assert.Equal("2", Find<ComboBox>(form, "cmbSubAdrsCount").Text);
                Assert.Equal("ON", Find<ComboBox>(form, "cmbNack").Text);
                Assert.Equal("8Byte", Find<ComboBox>(form, "cmbPageSize").Text);
                // The value typed as "1234" is expected back zero-padded to eight characters.
                Assert.Equal("00001234", Find<TextBox>(form, "NackAdrs").Text);
                Assert.Equal("5", Find<TextBox>(form, "WriteCycle").Text);
            }
        }

        [Fact]
        public void DataWrittenOnChannel0IsReadBack()
        {
            using (SlaveSample.SlaveSamp form = WithID())
            {
                ListView list = Find<ListView>(form, "ReadListview");
                Type(form, "Offset", "40");
                Type(form, "DataLength", "4");
                Click(form, "btnReadData");
                // Column 2 holds the byte value. Rows 1 and 3 are edited, and rows 0 and 2 are
                // expected to read back as "00".
                list.Items[1].SubItems[2].Text = "A5";
                list.Items[3].SubItems[2].Text = "5A";
                Click(form, "btnWriteData");
                Click(form, "btnReadData");
                Assert.Equal(new[] { "00", "A5", "00", "5A" }, list.Items.Cast<ListViewItem>().Select(row => row.SubItems[2].Text));
                // Offset 40 is read as hex, so row 1 is at 0x40 + 1 = 0x41, shown in eight digits.
                // Column 1 shows 0xA5 in binary.
                Assert.Equal("00000041", list.Items[1].Text);
                Assert.Equal("10100101", list.Items[1].SubItems[1].Text);
            }
        }

        [Fact]
        public void AClickOutsideTheByteColumnHidesTheEditor()
        {
            using (SlaveSample.SlaveSamp form = WithID())
            {
                ListView list = Find<ListView>(form, "ReadListview");
                Click(form, "btnReadData");
                System.Drawing.Rectangle bits = list.Items[1].SubItems[1].Bounds;
                // ListView has no PerformClick for a point, so the click is raised through
                // OnMouseClick. It lands 2 pixels inside the bits column, which is outside the
                // byte column.
                Raise(list, "OnMouseClick", new MouseEventArgs(MouseButtons.Left, 1, bits.X + 2, bits.Y + 2, 0));
                Assert.False(Find<TextBox>(form, "DummyTextBox").Visible);
            }
        }

        [Fact]
        public void AWriteLongerThanTheReadRowsIsRefused()
        {
            using (SlaveSample.SlaveSamp form = WithID())
            {
                // No rows have been read yet, so the write must open exactly one modal.
                // AnswerModals closes it and returns it, and Single checks there was only one.
                Form box = AnswerModals(() => Click(form, "btnWriteData")).Single();
                Assert.Equal("データ長入力エラー", box.Text);
            }
        }

        [Fact]
        public void ALetterInStretchTimeOrWriteCycleBecomesZero()
        {
            // No btnSetID click is needed, because the text is filtered as it is typed.
            using (SlaveSample.SlaveSamp form = new SlaveSample.SlaveSamp())
            {
                form.Show();
                Type(form, "StretchTime", "a");
                Type(form, "WriteCycle", "-");
                Assert.Equal("0", Find<TextBox>(form, "StretchTime").Text);
                Assert.Equal("0", Find<TextBox>(form, "WriteCycle").Text);
            }
        }

        [Fact]
        public void ConfigSavedToAFileIsLoadedBack()
        {
            // A Guid file name keeps parallel or repeated runs from sharing a file.
            string path = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + ".dat");
            try
            {
                using (SlaveSample.SlaveSamp form = new SlaveSample.SlaveSamp())
                {
                    form.Show();
                    Find<RadioButton>(form, "radioCh1").Checked = true;
                    Type(form, "SlaveAdrs", "3C");
                    Choose(form, "cmbRing", 1);
                    Type(form, "StretchTime", "7");
                    // Single checks that only the save dialog opened and no error box followed it.
                    Assert.Single(AnswerModals(() => Click(form, "btnWriteConfigFile"), ChooseFile(path)));
                    Assert.Equal(40, new FileInfo(path).Length);
                    // Every control is changed before loading, so each assertion below can only
                    // pass if the value came from the file.
                    Find<RadioButton>(form, "radioCh0").Checked = true;
                    Type(form, "SlaveAdrs", "00");
                    Choose(form, "cmbRing", 0);
                    Type(form, "StretchTime", "0");
                    Assert.Single(AnswerModals(() => Click(form, "btnReadConfigFile"), ChooseFile(path)));
                    Assert.True(Find<RadioButton>(form, "radioCh1").Checked);
                    Assert.Equal("3C", Find<TextBox>(form, "SlaveAdrs").Text);
                    Assert.Equal(1, Find<ComboBox>(form, "cmbRing").SelectedIndex);
                    Assert.Equal("7", Find<TextBox>(form, "StretchTime").Text);
                }
            }
            finally
            {
                // Runs even when an assertion fails, so no temp file is left behind.
                File.Delete(path);
            }
        }
    }
}

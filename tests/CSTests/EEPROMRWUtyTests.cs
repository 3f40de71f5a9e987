/*
 * Drives an EEPROMRWUty form through its controls, found by name, much as a user would, and checks
 * what the form shows afterwards. Shown opens the form and picks SPI or I2C mode, TypeData fills
 * the write grid sixteen bytes to a row, Execute sets direction, address and length and clicks
 * ExeCute, and ReadRow takes bytes back from the first row of the read grid. Each test builds and
 * disposes its own form. AnswerModals collects the message boxes that a step raises, so failures
 * can be checked by title and text.
 */
using System.Linq;
using System.Windows.Forms;
using Xunit;
using static CSTests.Ui;

namespace CSTests
{
    public class EEPROMRWUtyTests
    {
        private static EEPROMRWUty.EEPROMRWUty Shown(bool spi)
        {
            EEPROMRWUty.EEPROMRWUty form = new EEPROMRWUty.EEPROMRWUty();
            form.Show();
            Find<RadioButton>(form, spi ? "SPIMode" : "I2CMode").Checked = true;
            return form;
        }

        private static void Execute(Form form, bool read, string address, string length)
        {
            Find<RadioButton>(form, read ? "DirRead" : "DirWrite").Checked = true;
            Find<TextBox>(form, "EEPROMAdrs").Text = address;
            Find<TextBox>(form, "DataLength").Text = length;
            Find<Button>(form, "ExeCute").PerformClick();
        }

        private static void TypeData(Form form, params string[] bytes)
        {
            ListView grid = Find<ListView>(form, "WriteListview");
            for (int i = 0; i < bytes.Length; i++)
            {
                // Subitem 0 of each row holds no data byte, hence the + 1: for i = 17 the byte
                // goes to row 1, subitem 2.
                grid.Items[i / 16].SubItems[i % 16 + 1].Text = bytes[i];
            }
        }

        private static string[] ReadRow(Form form, int count)
        {
            ListViewItem row = Find<ListView>(form, "ReadListview").Items[0];
            // Reads subitems 1 to count of row 0, matching the layout TypeData writes into the
            // write grid.
            return Enumerable.Range(1, count).Select(i => row.SubItems[i].Text).ToArray();
        }

        [Fact]
        public void SpiWriteThenReadShowsTheBytes()
        {
            using (EEPROMRWUty.EEPROMRWUty form = Shown(spi: true))
            {
                TypeData(form, "A5", "5A", "12", "34");
                Execute(form, read: false, address: "0010", length: "4");
                Execute(form, read: true, address: "0010", length: "4");
                Assert.Equal(new[] { "A5", "5A", "12", "34" }, ReadRow(form, 4));
            }
        }

        [Fact]
        public void I2cWriteThenReadShowsTheBytes()
        {
            using (EEPROMRWUty.EEPROMRWUty form = Shown(spi: false))
            {
                string[] bytes = { "01", "23", "45", "67", "89", "AB", "CD", "EF" };
                TypeData(form, bytes);
                Execute(form, read: false, address: "10", length: "8");
                Execute(form, read: true, address: "10", length: "8");
                Assert.Equal(bytes, ReadRow(form, 8));
            }
        }

        [Fact]
        public void AClickBesideTheWriteRowsOpensNoEditor()
        {
            using (EEPROMRWUty.EEPROMRWUty form = Shown(spi: false))
            {
                ListView grid = Find<ListView>(form, "WriteListview");
                System.Drawing.Rectangle row = grid.Items[0].Bounds;
                // X lies two pixels right of row 0's bounds, so the press hits no cell of that
                // row.
                MouseEventArgs beside = new MouseEventArgs(MouseButtons.Left, 1, row.Right + 2, row.Top + 2, 0);
                Raise(grid, "OnMouseDown", beside);
                // DummyTextBox staying hidden is how the test tells that no cell editor opened.
                Assert.False(Find<TextBox>(form, "DummyTextBox").Visible);
            }
        }

        [Fact]
        public void I2cReadFromAnotherTargetFailsWithReadError()
        {
            using (EEPROMRWUty.EEPROMRWUty form = Shown(spi: false))
            {
                // Changing the target address from what the write and read round trips use makes
                // the transfer fail, and the test expects exactly one message box from it.
                Find<TextBox>(form, "TargetAdrs").Text = "51";
                Form box = AnswerModals(() => Execute(form, read: true, address: "10", length: "8")).Single();
                Assert.Equal("usb61mk2_i2c_read_master_ex() Failure", box.Text);
                Assert.EndsWith("Status Code : -5", MessageText(box));
                Assert.Empty(Find<ListView>(form, "ReadListview").Items.Cast<ListViewItem>());
            }
        }

        [Fact]
        public void WriteLengthsOutsideTheEepromsLimitsAreRefusedBeforeAnyTransfer()
        {
            using (EEPROMRWUty.EEPROMRWUty form = Shown(spi: false))
            {
                // Length 0 and length 9 are each refused with a single box; ApproFreq staying
                // empty is the test's sign that no transfer was attempted.
                Form empty = AnswerModals(() => Execute(form, read: false, address: "10", length: "0")).Single();
                Assert.Equal("データ入力エラー", empty.Text);
                Form tooLong = AnswerModals(() => Execute(form, read: false, address: "10", length: "9")).Single();
                Assert.StartsWith("AT24C02B (I2C EEPROM)", MessageText(tooLong));
                Assert.Equal("", Find<TextBox>(form, "ApproFreq").Text);
            }
        }
    }
}

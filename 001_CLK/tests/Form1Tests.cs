using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace CLK {
    public class Form1Tests {
        static void Click(Form1 form, string button) {
            form.Show();
            ((Button)form.Controls[button]).PerformClick();
        }

        [Fact]
        public void TestColockShowsTheLocksAnswer() {
            using (var form = new Form1()) {
                string shown = null;
                var timer = new Timer { Interval = 200 };
                timer.Tick += delegate {
                    var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f != form);
                    if (box == null) return;
                    timer.Stop();
                    shown = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                    box.Close();
                };
                timer.Start();
                Click(form, "btnTest");
                Assert.Equal("Registration failed! Error: " + ColockLib.CanNotShowActivationWindow, shown);
            }
        }

        [Fact]
        public void ShowRegInfoReachesTheLibrary() {
            using (var form = new Form1())
                Click(form, "btnShowInfo");
        }
    }
}

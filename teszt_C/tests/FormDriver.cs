using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using eVAT;
using Xunit;

namespace teszt_C.Tests
{
    /// <summary>
    /// Drives the real Form1 as a user does: brings a control's tab to the front, clicks buttons,
    /// and answers the modal dialogs that a click opens.
    /// </summary>
    static class FormDriver
    {
        public static readonly string ProgramFolder = Path.GetDirectoryName(typeof(Utils).Assembly.Location);

        /// <summary>
        /// Settings that point the program at the stand-in started by test.sh (EVAT_SERVER).
        /// </summary>
        public static AppSettings StandInSettings() => new AppSettings
        {
            tesztUsed = true, t_server = Environment.GetEnvironmentVariable("EVAT_SERVER"), t_login = "tesztfelhasznalo",
            t_password = "Teszt-Jelszo-1", t_signKey = "a1-b2c3-d4e5-f6a7-b8c9d0e1f2a3", t_taxNumber = "12345678",
            testXSDpath = Path.Combine(ProgramFolder, "xsd", "earData.xsd")
        };

        static Control uiControl;
        static Exception uiFailure;

        /// <summary>
        /// All windows of all tests live on one UI thread with its own message loop, as in the program.
        /// </summary>
        static void StartUiThread()
        {
            if (uiControl != null) return;
            var ready = new ManualResetEventSlim();
            var thread = new Thread(() =>
            {
                Application.ThreadException += (sender, e) => uiFailure = e.Exception;
                uiControl = new Control();
                uiControl.CreateControl();
                ready.Set();
                Application.Run();
            });
            thread.IsBackground = true;
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
            ready.Wait();
        }

        /// <summary>
        /// Saves the settings as the program's OnlineSzamla.config, shows a new Form1 and runs the
        /// test body with it on the UI thread.
        /// </summary>
        public static void WithForm(AppSettings settings, Action<Form> body)
        {
            StartUiThread();
            uiFailure = null;
            uiControl.Invoke((Action)(() =>
            {
                try
                {
                    settings.Save();
                    using (var form = new Form1())
                    {
                        form.Show();
                        body(form);
                    }
                }
                catch (Exception ex)
                {
                    uiFailure = ex;
                }
            }));
            if (uiFailure != null) throw new Exception(uiFailure.ToString(), uiFailure);
        }

        public static T Find<T>(Control parent, string name) where T : Control => (T)parent.Controls.Find(name, true).Single();

        public static string Text(Form form, string name) => Find<Control>(form, name).Text;

        /// <summary>
        /// Brings the tab pages that hold the control to the front, as a user does before using it.
        /// </summary>
        public static void Show(Control control)
        {
            for (var parent = control; parent != null; parent = parent.Parent)
                if (parent is TabPage page) ((TabControl)page.Parent).SelectedTab = page;
            Application.DoEvents();
        }

        public static void Click(Form form, string name)
        {
            var button = Find<Button>(form, name);
            Show(button);
            button.PerformClick();
            Application.DoEvents();
        }

        /// <summary>
        /// Clicks the button and answers the modal dialogs it opens, in order: each answer gets the
        /// first open form (other than the main one) whose type name contains its key, and must close it.
        /// </summary>
        public static void ClickAndAnswer(Form form, string name, params KeyValuePair<string, Action<Form>>[] answers)
        {
            var pending = new Queue<KeyValuePair<string, Action<Form>>>(answers);
            using (var timer = new System.Windows.Forms.Timer { Interval = 200 })
            {
                timer.Tick += (sender, e) =>
                {
                    if (pending.Count == 0) return;
                    var dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f != form && f.Visible && f.GetType().Name.Contains(pending.Peek().Key));
                    if (dialog != null) pending.Dequeue().Value(dialog);
                };
                timer.Start();
                Click(form, name);
            }
            Assert.Empty(pending);
        }

        public static KeyValuePair<string, Action<Form>> Answer(string dialogType, Action<Form> action) =>
            new KeyValuePair<string, Action<Form>>(dialogType, action);

        /// <summary>
        /// Answers an open-file dialog with the given file, as if typed into its file name box.
        /// </summary>
        public static KeyValuePair<string, Action<Form>> ChooseFile(string file) => Answer("DialogForm", dialog =>
        {
            dialog.Controls.OfType<ComboBox>().Single(c => c.Text == "").Text = file;
            dialog.Controls.OfType<Button>().Single(b => b.Text == "Open").PerformClick();
        });

        /// <summary>
        /// Closes a message box, keeping its text.
        /// </summary>
        public static KeyValuePair<string, Action<Form>> CloseMessage(List<string> messages) => Answer("MessageBoxForm", dialog =>
        {
            messages.Add((string)dialog.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(dialog));
            dialog.Close();
        });

        /// <summary>
        /// Closes a frmFileViewer, keeping the text it showed.
        /// </summary>
        public static KeyValuePair<string, Action<Form>> CloseViewer(List<string> shown) => Answer("frmFileViewer", dialog =>
        {
            shown.Add(Find<Control>(dialog, "RichTextBox1").Text);
            dialog.Close();
        });

        /// <summary>
        /// A declaration written by the library's own classes.
        /// </summary>
        public static string DeclarationXml()
        {
            var declaration = new eVAT.earData.VatDeclarationData
            {
                declarationInfo = new eVAT.earData.DeclarationInfoType
                {
                    taxNumber = "12345678", declarationPeriodStart = new DateTime(2025, 10, 1), declarationPeriodEnd = new DateTime(2025, 10, 31), version = "1"
                }
            };
            var writer = new StringWriterWithEncoding(System.Text.Encoding.UTF8);
            new System.Xml.Serialization.XmlSerializer(typeof(eVAT.earData.VatDeclarationData)).Serialize(writer, declaration);
            return writer.ToString();
        }

        /// <summary>
        /// The declaration in a file, in a folder of its own.
        /// </summary>
        public static string DeclarationFile(string xml = null)
        {
            var folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(folder);
            var file = Path.Combine(folder, "bevallas.xml");
            File.WriteAllText(file, xml ?? DeclarationXml());
            return file;
        }

        /// <summary>
        /// Announces, uploads and finalizes the declaration file through Form1's buttons.
        /// </summary>
        public static void UploadDeclaration(Form form, string file)
        {
            Find<TextBox>(form, "xmlFileTextBox").Text = file;
            Click(form, "manageDeclarationUploadButton");
            Click(form, "manageDeclarationPartitionButton");
            Click(form, "manageDeclarationFinalizeButton");
            Assert.NotEmpty(Text(form, "declarationProcessingIdTextBox"));
        }
    }
}

namespace teszt_C
{
    static class Program
    {
        /// <summary>
        /// Runs Form1 until it is closed; a button's exception is shown to the user, and the program goes on.
        /// </summary>
        [System.STAThread]
        static void Main()
        {
            System.Windows.Forms.Application.ThreadException += (sender, e) => System.Windows.Forms.MessageBox.Show(
                e.Exception.Message, "Hiba", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error);
            System.Windows.Forms.Application.Run(new Form1());
        }
    }
}

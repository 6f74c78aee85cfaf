namespace teszt_C
{
    static class Program
    {
        /// <summary>
        /// Runs Form1 until it is closed.
        /// </summary>
        [System.STAThread]
        static void Main()
        {
            System.Windows.Forms.Application.Run(new Form1());
        }
    }
}

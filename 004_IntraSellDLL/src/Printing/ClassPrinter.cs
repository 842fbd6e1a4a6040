/*
 * Builds receipt-printer command strings and text, writes them to spool files under PRINTFOLDER
 * and hands each file to the operating system's print command. Text goes through t, which swaps
 * characters using the CHARMAP_POS pair table and pads the result. SqlToText reads lines through
 * the OleDb connection given to the constructor, which must be opened with Open first and closed
 * with Dispose. Most printing methods write their content with WriteFile and then call PrintFile,
 * which picks the port from HW_CONFIG. LoadImageToPOSPrinter packs a bitmap into a load-image
 * command and sets imageLogoCreatedFlag, while PrintLoadedImage sends only the print-stored-image
 * command.
 */
namespace IntraSell_DLL.Printing
{
    using System;
    using System.Configuration;
    using System.Data;
    using System.Data.OleDb;
    using System.Diagnostics;
    using System.Drawing;
    using System.IO;
    using System.Threading;
    using System.Runtime.CompilerServices;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public class ClassPrinter
    {
        protected string PRINT_FILENAME;
        protected bool HIDE_ADDRESS;
        private string PRINT_FILENAME_OPENCASSA;
        private string PRINT_FILENAME_LOGO;
        protected Image logoImage;
        protected bool imageLogoCreatedFlag;
        private DataSet dsUnicodeToPos;
        /// <summary>
        /// Chooses how PrintFile sends files: HW_CONFIG_3 and HW_CONFIG_4 go to a configured port,
        /// and any other value uses the print command's default port. The parameterless constructor
        /// leaves it at HW_CONFIG_1.
        /// </summary>
        protected int HW_CONFIG;
        public const int HW_CONFIG_1 = 1;
        public const int HW_CONFIG_2 = 2;
        public const int HW_CONFIG_3 = 3;
        public const int HW_CONFIG_4 = 4;
        private const string USB_CONNECT = "NET use lpt1: \\\\127.0.0.1\\Drucker";
        private const string USB_CONNECT_REMOVE = "NET use lpt1: /delete";
        private const bool PRINTER_WAIT = true;
        /// <summary>
        /// Milliseconds PrintFile waits for each print command to end before going on.
        /// </summary>
        private const int PRINTER_TIMEOUT = 15000;
        private string[] CHARMAP_POS_;
        /// <summary>
        /// Flat pair table read by CodeToPos: each even index holds a character to find and the
        /// next odd index holds its replacement, so the array length must stay even.
        /// </summary>
        private string[] CHARMAP_POS;
        public const string LF = "\r\n";
        public const string CR = "\r";
        public const string RS = "\x001e";
        public const string ESC = "\x001b";
        public const string GS = "\x001d";
        public const string NUL = "\0";
        public const string LOAD_IMAGE = "\x001d*";
        public const string PRINT_LOADED_IMAGE = "\x001d/0";
        public const string TEAR = "\x001dV\0";
        public const string OPEN_CASSA = "\x001bp0\x001bp1";
        public const string INIT = "\x001b@";
        public const string JUSTIFICATION_LEFT = "\x001ba0";
        public const string JUSTIFICATION_CENTER = "\x001ba1";
        public const string JUSTIFICATION_RIGHT = "\x001ba2";
        public const string PRINT_MODE = "\x001b!0";
        public const string IMAGE_MODE = "\x001b*";
        internal string connString;
        /// <summary>
        /// Created only by the constructors that take a connection string; the parameterless
        /// constructor leaves it null, so Open, Dispose and SqlToText need one of the other two.
        /// </summary>
        private OleDbConnection conn;
        /// <summary>
        /// The spool file paths are built from this value inside each constructor, so it must be
        /// set before a printer object is created; later changes do not move the files of existing
        /// objects.
        /// </summary>
        public static string PRINTFOLDER = "";

        public ClassPrinter()
        {
            PRINT_FILENAME = (PRINTFOLDER + "RD2.POS");
            HIDE_ADDRESS = false;
            PRINT_FILENAME_OPENCASSA = (PRINTFOLDER + "RD2Cassa.POS");
            PRINT_FILENAME_LOGO = (PRINTFOLDER + "Logo.POS");
            imageLogoCreatedFlag = false;
            dsUnicodeToPos = new DataSet();
            HW_CONFIG = HW_CONFIG_1;
            this.CHARMAP_POS_ = new string[] { "\x00c4", "[", "\x00d6", @"\", "\x00dc", "]", "\x00e4", "{", "\x00f6", "|", "\x00fc", "}", "\x00df", "~" };
            this.CHARMAP_POS = new string[] { "\x00c4", Conversions.ToString(Strings.Chr(0x8e)), "\x00d6", Conversions.ToString(Strings.Chr(0x99)), "\x00dc", Conversions.ToString(Strings.Chr(0x9a)), "\x00e4", Conversions.ToString(Strings.Chr(0x84)), "\x00f6", Conversions.ToString(Strings.Chr(0x94)), "\x00fc", Conversions.ToString(Strings.Chr(0x81)), "\x00df", Conversions.ToString(Strings.Chr(0x9f)) };
        }

        /// <summary>
        /// Same field setup as the parameterless constructor, plus a connection that starts closed
        /// and the given hardware config.
        /// </summary>
        public ClassPrinter(string cString, int hw_conf)
        {
            PRINT_FILENAME = (PRINTFOLDER + "RD2.POS");
            HIDE_ADDRESS = false;
            PRINT_FILENAME_OPENCASSA = (PRINTFOLDER + "RD2Cassa.POS");
            PRINT_FILENAME_LOGO = (PRINTFOLDER + "Logo.POS");
            imageLogoCreatedFlag = false;
            dsUnicodeToPos = new DataSet();
            HW_CONFIG = HW_CONFIG_1;
            this.CHARMAP_POS_ = new string[] { "\x00c4", "[", "\x00d6", @"\", "\x00dc", "]", "\x00e4", "{", "\x00f6", "|", "\x00fc", "}", "\x00df", "~" };
            this.CHARMAP_POS = new string[] { "\x00c4", Conversions.ToString(Strings.Chr(0x8e)), "\x00d6", Conversions.ToString(Strings.Chr(0x99)), "\x00dc", Conversions.ToString(Strings.Chr(0x9a)), "\x00e4", Conversions.ToString(Strings.Chr(0x84)), "\x00f6", Conversions.ToString(Strings.Chr(0x94)), "\x00fc", Conversions.ToString(Strings.Chr(0x81)), "\x00df", Conversions.ToString(Strings.Chr(0x9f)) };
            this.connString = cString;
            this.conn = new OleDbConnection(cString);
            this.HW_CONFIG = hw_conf;
            new AppSettingsReader();
        }

        /// <summary>
        /// Also stores the caller's image reference in logoImage; the ref parameter is not
        /// reassigned.
        /// </summary>
        public ClassPrinter(string cString, int hw_conf, ref Image logoImg)
        {
            PRINT_FILENAME = (PRINTFOLDER + "RD2.POS");
            HIDE_ADDRESS = false;
            PRINT_FILENAME_OPENCASSA = (PRINTFOLDER + "RD2Cassa.POS");
            PRINT_FILENAME_LOGO = (PRINTFOLDER + "Logo.POS");
            imageLogoCreatedFlag = false;
            dsUnicodeToPos = new DataSet();
            HW_CONFIG = HW_CONFIG_1;
            this.CHARMAP_POS_ = new string[] { "\x00c4", "[", "\x00d6", @"\", "\x00dc", "]", "\x00e4", "{", "\x00f6", "|", "\x00fc", "}", "\x00df", "~" };
            this.CHARMAP_POS = new string[] { "\x00c4", Conversions.ToString(Strings.Chr(0x8e)), "\x00d6", Conversions.ToString(Strings.Chr(0x99)), "\x00dc", Conversions.ToString(Strings.Chr(0x9a)), "\x00e4", Conversions.ToString(Strings.Chr(0x84)), "\x00f6", Conversions.ToString(Strings.Chr(0x94)), "\x00fc", Conversions.ToString(Strings.Chr(0x81)), "\x00df", Conversions.ToString(Strings.Chr(0x9f)) };
            this.connString = cString;
            this.conn = new OleDbConnection(cString);
            this.HW_CONFIG = hw_conf;
            this.logoImage = logoImg;
            new AppSettingsReader();
        }

        public void Open()
        {
            this.conn.Open();
        }

        public void Dispose()
        {
            this.conn.Close();
        }

        public void PrintFile(string filename)
        {
            if ((this.HW_CONFIG == HW_CONFIG_3) | (this.HW_CONFIG == HW_CONFIG_4))
            {
                string port = "/d:lpt3";
                try
                {
                    // If the PRINT_PORT lookup throws, the port stays at the default /d:lpt3.
                    port = FunctionsVars.VarValue_Default("PRINT_PORT", "/d:lpt3");
                }
                catch (Exception)
                {
                }
                // Runs the print command in a hidden window and waits at most PRINTER_TIMEOUT
                // milliseconds for it to end.
                Interaction.Shell("print " + port + " " + filename, AppWinStyle.Hide, true, PRINTER_TIMEOUT);
            }
            else
            {
                Interaction.Shell("print " + filename, AppWinStyle.Hide, true, PRINTER_TIMEOUT);
            }
        }

        public string t(string inputString, int extendMaxChars = 0)
        {
            string charMap = inputString;
            charMap = this.CodeToPos(charMap);
            charMap = this.ConvertUnicodeToPos(charMap);
            // If mapping shortened the text, one space fewer than the lost length is added: an
            // input of 10 characters mapped to 7 gets 2 spaces and ends at 9.
            if (charMap.Length < inputString.Length)
            {
                int missing = checked(inputString.Length - charMap.Length - 1);
                for (int index = 1; index <= missing; index++)
                {
                    charMap = charMap + " ";
                }
            }
            // Pads up to extendMaxChars; with the default 0 nothing is added here, and longer text
            // is never cut.
            while (charMap.Length < extendMaxChars)
            {
                charMap = charMap + " ";
            }
            return charMap;
        }

        public string CodeToPos(string s)
        {
            // UBound of the 14-entry table is 13, and 13 / 2 = 6.5, which Math.Round takes to 6 by
            // rounding halves to even, so index runs 0 to 6 and covers all seven pairs.
            int lastPair = checked((int)Math.Round(Information.UBound(this.CHARMAP_POS, 1) / 2d));
            for (int index = 0; index <= lastPair; index++)
            {
                // Replacements run in table order, so a replacement character that equals a later
                // source character would be replaced again.
                s = s.Replace(this.CHARMAP_POS[index * 2], this.CHARMAP_POS[(index * 2) + 1]);
            }
            return s;
        }

        public string ConvertUnicodeToPos(string wordToConvert)
        {
            return wordToConvert;
        }

        public string Center(string s)
        {
            try
            {
                // Centers on a 44-character line. The loop runs padding + 1 times: a 10-character
                // string gives padding 17 and gets 18 leading spaces. From 46 characters on,
                // padding is negative and nothing is added.
                int padding = checked((int)Math.Round((44 - s.Length) / 2d));
                for (int index = 0; index <= padding; index++)
                {
                    s = " " + s;
                }
                return s;
            }
            catch (Exception ex)
            {
                // A null argument ends up here and is returned as null.
                Debug.Write("ClassPrinter.center: error in Ticket center :" + ex.Message);
                return s;
            }
        }

        public string SqlToText(string sql, int maxPrintRows = 50)
        {
            try
            {
                string text = "";
                // Needs the connection already opened through Open.
                OleDbCommand selectCommand = new OleDbCommand(sql, this.conn);
                OleDbDataReader reader = selectCommand.ExecuteReader();
                int rowCount = 0;
                // The & operator evaluates both sides, so Read is called once more after
                // maxPrintRows rows have been taken and that row is dropped. Only the first column
                // of each row is printed.
                while (reader.Read() & (rowCount < maxPrintRows))
                {
                    rowCount = checked(rowCount + 1);
                    try
                    {
                        text = text + Conversions.ToString(reader[0]) + LF;
                    }
                    catch (Exception)
                    {
                        // A value that cannot be converted to text prints as a question mark on
                        // its own line.
                        text = text + "?\r\n";
                    }
                }
                reader.Close();
                if (text == "")
                {
                    // An empty result prints as a single dash line instead of nothing.
                    text = "-\r\n";
                }
                return text;
            }
            catch (Exception ex)
            {
                // On any failure the user sees a message box and the method returns null.
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Exclamation, null);
                Debug.WriteLine("ClassPrinter.sqlToText: " + ex.Message);
                Debug.WriteLine("ClassPrinter.sqlToText SQL: " + sql);
            }
            return null;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public void WriteFile(string filename, string content)
        {
            try
            {
                // Uses VB file number 1, which AppendFile also uses, so neither may run while file
                // 1 is open elsewhere; Output mode replaces any existing content.
                FileSystem.FileOpen(1, filename, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite, -1);
                // A single space is written before the content, so every file written here starts
                // with it.
                FileSystem.Print(1, new object[] { " " });
                FileSystem.Print(1, new object[] { content });
                FileSystem.FileClose(new int[] { 1 });
            }
            catch (Exception ex)
            {
                Debug.WriteLine("ClassPrinter.writeFile:" + ex.Message);
                // The caller prints the file next; an unwritten one must not be printed.
                throw;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        public void AppendFile(string filename, string content)
        {
            try
            {
                FileSystem.FileOpen(1, filename, OpenMode.Append, OpenAccess.Write, OpenShare.LockReadWrite, -1);
                // Adds at the end without the leading space that WriteFile writes; Append mode
                // creates the file if it is missing.
                FileSystem.Print(1, new object[] { content });
                FileSystem.FileClose(new int[] { 1 });
            }
            catch (Exception ex)
            {
                Debug.WriteLine("ClassPrinter.appendFile:" + ex.Message);
                throw;
            }
        }

        public void DeleteFile(string filename)
        {
            // File.Delete does nothing for a missing file but throws for a null or invalid path.
            File.Delete(filename);
        }

        public void PrinterTest()
        {
            string content = "------------------------------------------\r\n";
            content = content + "Hello World!\r\n";
            content = content + "------------------------------------------\r\n";
            content = content + this.ConvertUnicodeToPos(this.t("CURRENT GAME", 0)) + LF;
            content = content + this.ConvertUnicodeToPos(this.t("CASH CLOSE PREVIEW", 0)) + LF;
            // These command bytes, ending with TEAR, are appended raw and not passed through t.
            content = content + "\x001d/";
            content = content + TEAR;
            this.WriteFile(PRINT_FILENAME, content);
            Debug.Write(content);
            this.PrintFile(PRINT_FILENAME);
        }

        public void PrinterTestCodepage(int codepageNr)
        {
            string content = "--------------------------------------\r\n";
            // After the header come ESC, GS and t, then codepageNr as a single character, followed
            // by every character code from 3 up to 255.
            content = (((content + "Test Print Codepage:" + Conversions.ToString(codepageNr) + LF) + "--------------------------------------\r\n") + "\x001b\x001d") + "t" + Conversions.ToString(Strings.Chr(codepageNr));
            int charCode = 3;
            do
            {
                content = content + Conversions.ToString(Strings.Chr(charCode));
                // After every tenth code a label and a line break follow: code 10 gives the
                // character, then :10 and a line break. The first line thus holds codes 3 to 10
                // and each later line ten codes.
                if ((charCode % 10) == 0)
                {
                    content = content + ":" + Conversions.ToString(charCode) + LF;
                }
                charCode++;
            }
            while (charCode <= 0xff);
            content = content + "\x001d/";
            this.WriteFile(PRINT_FILENAME, content);
            Debug.Write(content);
            this.PrintFile(PRINT_FILENAME);
        }

        public void OpenKassa()
        {
            // Pauses one second before writing the drawer command.
            Thread.Sleep(1000);
            this.WriteFile(PRINT_FILENAME_OPENCASSA, OPEN_CASSA);
            // PrintFile sends it to the configured port with hardware config 3 or 4, where the drawer hangs.
            this.PrintFile(PRINT_FILENAME_OPENCASSA);
        }

        public void PrintImageTest()
        {
            // Test pattern of 10 byte-columns by 5 rows: the loops emit 80 x 5 = 400 bytes, each
            // column's five bytes equal to its 1-based column number.
            short columns = 10;
            short rows = 5;
            string content = INIT;
            content = content + LOAD_IMAGE;
            content = (content + Conversions.ToString(Strings.Chr(columns))) + Conversions.ToString(Strings.Chr(rows));
            int lastColumn = checked(columns * 8);
            for (int outerNr = 1; outerNr <= lastColumn; outerNr++)
            {
                for (int innerNr = 1; innerNr <= rows; innerNr++)
                {
                    content = content + Conversions.ToString(Strings.Chr(outerNr));
                }
            }
            content = content + "\x001d/\x0003";
            Debug.Write(content);
            this.WriteFile(PRINT_FILENAME, content);
            this.PrintFile(PRINT_FILENAME);
        }

        public string LoadImageToPOSPrinter(Image img, bool printFileImmediately = true)
        {
            // Width and height are rounded to whole bytes, with halves going to even: a 100-pixel
            // width gives 12.5 and so 12 bytes, sending 96 pixel columns and dropping the last 4;
            // a 101-pixel width gives 13 bytes and 104 columns.
            int widthBytes = checked((int)Math.Round(img.Width / 8.0));
            int heightBytes = checked((int)Math.Round(img.Height / 8.0));
            Bitmap bitmap = new Bitmap(img);
            string content = INIT + LOAD_IMAGE;
            content = (content + Conversions.ToString(Strings.Chr(widthBytes))) + Conversions.ToString(Strings.Chr(heightBytes));
            int lastColumn = checked((widthBytes * 8) - 1);
            // Data goes out column by column, and within each column band by band from the top,
            // giving widthBytes * 8 * heightBytes bytes in all.
            for (int x = 0; x <= lastColumn; x++)
            {
                for (int row = 0; row <= heightBytes - 1; row++)
                {
                    int byteValue = 0;
                    int bit = 0;
                    do
                    {
                        // Bit 7 maps to the top pixel of the 8-pixel band and bit 0 to its bottom
                        // pixel.
                        int y = checked((row * 8) + (7 - bit));
                        // A pixel counts as dark only when its green channel is 0; positions past
                        // the bitmap edge, which appear when rounding goes up, stay blank.
                        if (x < bitmap.Width && y < bitmap.Height && bitmap.GetPixel(x, y).G == 0)
                        {
                            byteValue = checked(byteValue + (int)Math.Round(Math.Pow(2.0, bit)));
                        }
                        bit++;
                    }
                    while (bit <= 7);
                    content = content + Conversions.ToString(Strings.Chr(byteValue));
                }
            }
            bitmap.Dispose();
            // The centering and print-stored-image commands are appended, so sending this file
            // both loads and prints the logo.
            content = content + JUSTIFICATION_CENTER;
            content = content + PRINT_LOADED_IMAGE;
            this.WriteFile(PRINT_FILENAME_LOGO, content);
            // Set once the logo file is written, whether or not it is printed right away.
            this.imageLogoCreatedFlag = true;
            if (printFileImmediately)
            {
                this.PrintFile(PRINT_FILENAME_LOGO);
                Thread.Sleep(1000);
            }
            return content;
        }

        /// <summary>
        /// Sends only PRINT_LOADED_IMAGE, so it depends on image data loaded into the printer
        /// earlier, for example by LoadImageToPOSPrinter.
        /// </summary>
        public void PrintLoadedImage()
        {
            string content = PRINT_LOADED_IMAGE;
            this.WriteFile(PRINT_FILENAME, content);
            Debug.Write(content);
            this.PrintFile(PRINT_FILENAME);
        }

        public string PrintBC(string bc)
        {
            // Returns the command string without printing it. The length byte counts the {B prefix
            // plus the data: a bc of 12345 gives a length of 7.
            return "\x001dH3" + "\x001dw\x0002" + "\x001dkI" + Conversions.ToString(Strings.Chr(checked(bc.Length + 2))) + "{B" + bc;
        }
    }
}

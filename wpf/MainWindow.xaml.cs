/*
 * Runs a tic-tac-toe game in one window: the human places X by clicking a cell, and the computer
 * answers with O. The board lives in pole, keyed "X{row}Y{col}", with 0 for empty, 1 for the
 * player and 2 for the computer. možnosti lists the eight winning lines as three cells each, and
 * both JeKonecHry and Protihráč walk those lines. A click marks a cell and checks for an end, then
 * starts a 300 ms timer whose tick makes the computer's move and checks again. konecHry and hraji
 * gate input, Vítěz tallies and colours results, and NováHra resets the board and state.
 */
using System;
using System.Collections;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Threading;

namespace Tic_Tac_Toe
{
    /// <summary>
    /// Interaction logic for Tic-Tac-Toe.xaml
    /// </summary>
    public partial class MainWindow : Window
    {
        /// <summary>
        /// Board state, one entry per cell from "X1Y1" to "X3Y3" (row first, column second), each
        /// holding 0 (empty), 1 (player's X) or 2 (computer's O).
        /// </summary>
        private Hashtable pole = new Hashtable();
        /// <summary>
        /// 0 while a game runs; otherwise the last result of JeKonecHry (1 player win, 2 computer
        /// win, 3 draw). A non-zero value blocks clicks and hover highlighting.
        /// </summary>
        private int konecHry;
        private int celkemVýhry;
        private int celkemProhry;
        private int celkemRemízy;
        private Boolean hraji = true; //značí, zda se má jít hrát vlastní hrou, v opačném případě (false) se má počkat na protihráče
        private Hashtable možnosti = new Hashtable();
        /// <summary>
        /// The timer of the computer's pending answer; NováHra stops it.
        /// </summary>
        private DispatcherTimer časovač;

        public MainWindow()
        {
            InitializeComponent();
            // A failure while building the tables is shown in a message box instead of ending the
            // program.
            try
            {
                Inicializace();
            }
            catch (Exception e)
            {
                MessageBox.Show(e.Message);
            }
        }

        private void Inicializace()
        {
            for (int i = 0; i < 9; i++)
            {
                // Maps 0–8 to a row and a column from 1 to 3. For example, i = 5 gives row 5/3+1 =
                // 2 and column 5%3+1 = 3, which is key "X2Y3".
                int prvníSouřadnice = (i / 3) + 1;
                int druháSouřadnice = (i % 3) + 1;

                pole.Add("X" + prvníSouřadnice + "Y" + druháSouřadnice, 0);
            }

            //horizontální možnosti
            možnosti["0N1"] = "X1Y1";
            možnosti["0N2"] = "X1Y2";
            možnosti["0N3"] = "X1Y3";

            možnosti["1N1"] = "X2Y1";
            možnosti["1N2"] = "X2Y2";
            možnosti["1N3"] = "X2Y3";

            možnosti["2N1"] = "X3Y1";
            možnosti["2N2"] = "X3Y2";
            možnosti["2N3"] = "X3Y3";

            //vertikální možnosti
            možnosti["3N1"] = "X1Y1";
            možnosti["3N2"] = "X2Y1";
            možnosti["3N3"] = "X3Y1";

            možnosti["4N1"] = "X1Y2";
            možnosti["4N2"] = "X2Y2";
            možnosti["4N3"] = "X3Y2";

            možnosti["5N1"] = "X1Y3";
            možnosti["5N2"] = "X2Y3";
            možnosti["5N3"] = "X3Y3";

            //diagonální možnosti
            možnosti["6N1"] = "X1Y1";
            možnosti["6N2"] = "X2Y2";
            možnosti["6N3"] = "X3Y3";

            možnosti["7N1"] = "X1Y3";
            možnosti["7N2"] = "X2Y2";
            možnosti["7N3"] = "X3Y1";
        }

        private void StisknutíTlačítka(object source, MouseButtonEventArgs e)
        {
            try
            {
                // Clicks count only while no result exists and no computer reply is waiting.
                if (konecHry == 0 && hraji)
                {
                    // The handler is attached to cell borders whose child TextBlock is named
                    // "pole" plus the cell key.
                    var blok = (source as Border).Child as TextBlock;

                    // Drops the four-character prefix "pole", so a block named "poleX2Y3" gives
                    // the pole key "X2Y3".
                    String jméno = blok.Name.Substring(4, blok.Name.Length - 4);

                    int hodnota = (int)pole[jméno];
                    // Clicks on an occupied cell are ignored.
                    if (hodnota == 0)
                    {
                        pole[jméno] = 1;
                        blok.Text = "X";
                        blok.Foreground = new SolidColorBrush(Colors.DarkBlue);

                        // The result is checked right after the player's move, so a winning or
                        // board-filling X ends the game without a computer reply.
                        konecHry = JeKonecHry();
                        if (konecHry == 0)
                        {
                            // The computer answers after 300 ms; hraji stays false until Protihráč
                            // finishes or NováHra drops the move, which blocks further clicks in between.
                            časovač = new DispatcherTimer();
                            časovač.Interval = new TimeSpan(0, 0, 0, 0, 300);
                            časovač.Tick += Protihráč;
                            časovač.Start();
                            hraji = false;
                        }
                        else
                        {
                            Vítěz(konecHry);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }

        private void Protihráč(object source, EventArgs args)
        {
            // The tick's sender is the timer itself. This local name hides the field, and stopping
            // it here makes each timer fire only once.
            var časovač = source as DispatcherTimer;
            časovač.Stop();

            // 4 lies outside the 1–3 coordinate range, so x = y = 4 means no cell has been chosen
            // yet.
            int x = 4;
            int y = 4;
            int hodnota;

            //Nejprve se podívám, jestli někdo nemá ve svém směru dvě stejná políčka a třetí volné,
            // pokud ano, tak na to volné políčko dám své.

            hodnota = (int)pole["X2Y2"];
            if (hodnota == 0) //jestliže ještě nemám nikdo na prostředním políčku svůj kolíček, tak ho dám tam
            {
                x = 2;
                y = 2;
            }
            else
            {
                // možnosti holds 24 entries, so index runs 0–23 and možnost = index / 3 visits lines
                // 0–7, each three times in a row. The first line in that order matching any
                // pattern decides the move.
                for (int index = 0; index < možnosti.Count; index++)
                {
                    var možnost = index / 3;

                    var políčko1 = možnosti[možnost + "N1"];
                    var políčko2 = možnosti[možnost + "N2"];
                    var políčko3 = možnosti[možnost + "N3"];

                    var obsah1 = (int)pole[políčko1];
                    var obsah2 = (int)pole[políčko2];
                    var obsah3 = (int)pole[políčko3];

                    // The first three patterns fill the gap in a line with two O's, which
                    // completes the computer's own line. The last three fill the gap beside two
                    // X's, which blocks the player. Within a single line, completing O is tried
                    // before blocking X.
                    if (obsah1 == 2 && obsah2 == 2 && obsah3 == 0)
                    {
                        var souřadnice = SouřadnicePole(možnost, 3);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                    else if (obsah1 == 2 && obsah2 == 0 && obsah3 == 2)
                    {
                        var souřadnice = SouřadnicePole(možnost, 2);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                    else if (obsah1 == 0 && obsah2 == 2 && obsah3 == 2)
                    {
                        var souřadnice = SouřadnicePole(možnost, 1);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                    else if (obsah1 == 1 && obsah2 == 1 && obsah3 == 0)
                    {
                        var souřadnice = SouřadnicePole(možnost, 3);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                    else if (obsah1 == 1 && obsah2 == 0 && obsah3 == 1)
                    {
                        var souřadnice = SouřadnicePole(možnost, 2);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                    else if (obsah1 == 0 && obsah2 == 1 && obsah3 == 1)
                    {
                        var souřadnice = SouřadnicePole(možnost, 1);
                        x = (int)souřadnice[0];
                        y = (int)souřadnice[1];
                        break;
                    }
                }

                //Jestliže ještě všechna políčka v možnostech nejsou dostatečně obsazena (aby někdo mohl vyhrát), 
                // dám své políčko na náhodné místo (a jestli je obsazené, zkouším další, dokud se mi to nepodaří)
                if (x == 4 && y == 4)
                {
                    var random = new Random();
                    // Random.Next(1, 4) returns 1, 2 or 3. The retry loop always ends because this
                    // method only runs after JeKonecHry found the game still going, which means at
                    // least one empty cell exists.
                    x = random.Next(1, 4);
                    y = random.Next(1, 4);

                    hodnota = (int)pole["X" + x + "Y" + y];
                    while (hodnota != 0)
                    {
                        x = random.Next(1, 4);
                        y = random.Next(1, 4);

                        hodnota = (int)pole["X" + x + "Y" + y];
                    }
                }
            }

            // Writes the chosen cell to the board and then shows O in its TextBlock, found by the
            // same "pole"-prefixed name the click handler strips.
            pole["X" + x + "Y" + y] = 2;
            var textBlock = this.FindName("poleX" + x + "Y" + y) as TextBlock;
            textBlock.Text = "O";
            textBlock.Foreground = new SolidColorBrush(Colors.DarkRed);

            konecHry = JeKonecHry();
            if (konecHry != 0)
            {
                Vítěz(konecHry);
            }

            // Re-enables clicks. After a finished game, the non-zero konecHry still blocks them.
            hraji = true;
        }

        /// <summary>
        /// Returns [row, column] of position číslo on line možnost. It reads single characters, so it
        /// relies on the "X{d}Y{d}" key form with one-digit coordinates; for example "X3Y1" gives
        /// [3, 1].
        /// </summary>
        private ArrayList SouřadnicePole(int možnost, int číslo)
        {
            string text = (string)možnosti[možnost + "N" + číslo];
            string textSouřadnice = (string)možnosti[možnost + "N" + číslo];

            // Character 1 of a key such as "X3Y1" is the row digit, and character 3 is the column
            // digit.
            text = text.Substring(1, 1);
            textSouřadnice = textSouřadnice.Substring(3, 1);

            ArrayList seznam = new ArrayList();
            seznam.Add(int.Parse(text));
            seznam.Add(int.Parse(textSouřadnice));

            return seznam;
        }

        /// <summary>
        /// Receives a JeKonecHry code: 1 adds a win, 2 adds a loss, and any other value (in
        /// practice 3) adds a draw.
        /// </summary>
        private void Vítěz(int vítěz)
        {
            SolidColorBrush barva;
            if (vítěz == 1)
            {
                celkemVýhry++;
                výhry.Text = celkemVýhry.ToString();
                barva = new SolidColorBrush(Colors.PaleGreen);
            }
            else if (vítěz == 2)
            {
                celkemProhry++;
                prohry.Text = celkemProhry.ToString();
                barva = new SolidColorBrush(Colors.LightCoral);
            }
            else
            {
                celkemRemízy++;
                remízy.Text = celkemRemízy.ToString();
                barva = new SolidColorBrush(Colors.Khaki);
            }

            // The result colour fills the window and every cell. It stays visible after the game
            // because the hover handlers stop repainting cells once konecHry is non-zero.
            this.Background = barva;
            rámX3Y2.BorderBrush = barva;
            for (int i = 0; i < 9; i++)
            {
                int prvníSouřadnice = (i / 3) + 1;
                int druháSouřadnice = (i % 3) + 1;

                var rámeček = this.FindName("rámX" + prvníSouřadnice + "Y" + druháSouřadnice) as Border;
                rámeček.Background = barva;
            }
        }

        private int JeKonecHry()
        {
            // Walks each line three times, as in Protihráč. Wins are tested before fullness, so a
            // last move that fills the board and completes a line scores as a win, not a draw.
            for (int i = 0; i < možnosti.Count; i++)
            {
                var možnost = i / 3;

                var políčko1 = možnosti[možnost + "N1"];
                var políčko2 = možnosti[možnost + "N2"];
                var políčko3 = možnosti[možnost + "N3"];

                var hodnota1 = (int)pole[políčko1];
                var hodnota2 = (int)pole[políčko2];
                var hodnota3 = (int)pole[políčko3];

                if (hodnota1 == 1 && hodnota2 == 1 && hodnota3 == 1) //pokud v dané možnosti zvítězil hráč
                {
                    return 1;
                }
                else if (hodnota1 == 2 && hodnota2 == 2 && hodnota3 == 2) //pokud v dané možnosti zvítězil protihráč
                {
                    return 2;
                }
            }

            //pokud se dvě předchozí podmínky neprovedly, tak se ověří, jestli je nějaké prázdné pole v možnostech, 
            // pakliže ne, tak je herní plocha plná a vší se vyhodnotí jako remíza.
            Boolean plno = true;
            // Reached only when no line is complete. The board is full, and the game a draw,
            // exactly when no cell still holds 0.
            foreach (DictionaryEntry políčko in pole)
            {
                int hodnota = (int)políčko.Value;
                if (hodnota == 0)
                {
                    plno = false;
                    break;
                }
            }

            if (plno)
            {
                // A return of 0 means the game continues. Callers treat any non-zero value as the
                // end of the game.
                return 3;
            }

            return 0;
        }

        private void Konec(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void NováHra(object sender, RoutedEventArgs e)
        {
            // Builds a fresh table and refills it with the same nine keys as Inicializace.
            // možnosti is left alone because its keys do not change.
            pole = new Hashtable();
            this.Background = new SolidColorBrush(Colors.White);
            rámX3Y2.BorderBrush = new SolidColorBrush(Colors.White);

            for (int i = 0; i < 9; i++)
            {
                int prvníSouřadnice = (i / 3) + 1;
                int druháSouřadnice = (i % 3) + 1;

                var textBlock = this.FindName("poleX" + prvníSouřadnice + "Y" + druháSouřadnice) as TextBlock;
                // Clears each cell's mark and repaints its border white, undoing what Vítěz
                // painted.
                textBlock.Text = "";

                pole.Add("X" + prvníSouřadnice + "Y" + druháSouřadnice, 0);

                var rámeček = this.FindName("rámX" + prvníSouřadnice + "Y" + druháSouřadnice) as Border;
                rámeček.Background = new SolidColorBrush(Colors.White);
            }

            // A computer move still pending from the last round is dropped, and the player moves
            // first.
            časovač?.Stop();
            hraji = true;

            // Resetting the result last reopens clicks and hover highlighting for the new game.
            konecHry = 0;
        }

        /// <summary>
        /// Resets only the three counters and their displays. The board and the current game are
        /// not touched.
        /// </summary>
        private void Vynulovat(object sender, RoutedEventArgs e)
        {
            celkemVýhry = 0;
            celkemProhry = 0;
            celkemRemízy = 0;

            výhry.Text = "0";
            prohry.Text = "0";
            remízy.Text = "0";
        }

        private void PolíčkoNajetí(object sender, MouseEventArgs e)
        {
            // Highlighting is skipped after a game ends, so the result colour set by Vítěz is not
            // overwritten by hovering.
            if (konecHry == 0)
            {
                var rámeček = sender as Border;
                rámeček.Background = new SolidColorBrush(Colors.Khaki);
            }
        }

        private void PolíčkoOdjetí(object sender, MouseEventArgs e)
        {
            // While a game runs, leaving a cell restores the white background that NováHra also
            // uses.
            if (konecHry == 0)
            {
                var rámeček = sender as Border;
                rámeček.Background = new SolidColorBrush(Colors.White);
            }
        }
    }
}

/*
 * Solves a 9×9 Sudoku-style grid by logical deduction, without guessing. Set loads 81 clues into
 * the value grid T and seeds the candidate bitmasks P. Each Solve call then makes one pass over
 * the empty cells. For each cell it first strikes digits already placed in the cell's block, row
 * and column, then looks for a digit that no other empty cell in the row, column or block can
 * hold. Placed digits go into T and raise the fill count n, and P keeps its eliminations between
 * passes, so a later Solve call can fill cells an earlier pass could not.
 */
namespace Puzzle
{
    public class NumberPlace
    {
        public int n;

        /// <summary>
        /// Placed digits 1 to 9, indexed [x, y], with 0 for an empty cell.
        /// </summary>
        public int[,] T = new int[9, 9];
        /// <summary>
        /// Candidate mask per cell: bit k-1 set means digit k is still possible. 511 means all nine
        /// remain, and a given or placed cell is left with only its own bit.
        /// </summary>
        public int[,] P = new int[9, 9];
        public int[,] Pn = new int[9, 9];

        /// <summary>
        /// BN[x, y] is the block number of a cell, equal to x/3 + 3*(y/3); for example, cell (4, 7)
        /// gives 1 + 6 = 7.
        /// </summary>
        public int[,] BN = new int[,] {
            { 0, 0, 0, 3, 3, 3, 6, 6, 6},
            { 0, 0, 0, 3, 3, 3, 6, 6, 6},
            { 0, 0, 0, 3, 3, 3, 6, 6, 6},
            { 1, 1, 1, 4, 4, 4, 7, 7, 7},
            { 1, 1, 1, 4, 4, 4, 7, 7, 7},
            { 1, 1, 1, 4, 4, 4, 7, 7, 7},
            { 2, 2, 2, 5, 5, 5, 8, 8, 8},
            { 2, 2, 2, 5, 5, 5, 8, 8, 8},
            { 2, 2, 2, 5, 5, 5, 8, 8, 8},
        };
        /// <summary>
        /// BNX[m, j] and BNY[m, j] give the x and y of the j-th cell of block m, read left to
        /// right, then top to bottom; for block 5 and j = 4 they give (7, 4), and BN[7, 4] is 5
        /// again.
        /// </summary>
        public int[,] BNY= new int[,] {
            { 0, 0, 0, 1, 1, 1, 2, 2, 2},
            { 0, 0, 0, 1, 1, 1, 2, 2, 2},
            { 0, 0, 0, 1, 1, 1, 2, 2, 2},
            { 3, 3, 3, 4, 4, 4, 5, 5, 5},
            { 3, 3, 3, 4, 4, 4, 5, 5, 5},
            { 3, 3, 3, 4, 4, 4, 5, 5, 5},
            { 6, 6, 6, 7, 7, 7, 8, 8, 8},
            { 6, 6, 6, 7, 7, 7, 8, 8, 8},
            { 6, 6, 6, 7, 7, 7, 8, 8, 8},
        };
        public int[,] BNX= new int[,] {
            { 0, 1, 2, 0, 1, 2, 0, 1, 2},
            { 3, 4, 5, 3, 4, 5, 3, 4, 5},
            { 6, 7, 8, 6, 7, 8, 6, 7, 8},
            { 0, 1, 2, 0, 1, 2, 0, 1, 2},
            { 3, 4, 5, 3, 4, 5, 3, 4, 5},
            { 6, 7, 8, 6, 7, 8, 6, 7, 8},
            { 0, 1, 2, 0, 1, 2, 0, 1, 2},
            { 3, 4, 5, 3, 4, 5, 3, 4, 5},
            { 6, 7, 8, 6, 7, 8, 6, 7, 8},
       };
        public NumberPlace()
        {
            Clear();
        }
        /// <summary>
        /// Resets every cell to empty with all nine candidates and zeroes the fill count, so that
        /// Set starts with no masks left over from an earlier puzzle.
        /// </summary>
        public void Clear()
        {
            for (int y = 0; y < 9; y++) // y
            {
                for (int x = 0; x < 9; x++)
                {
                    this.T[x, y] = 0;
                    this.P[x, y] = (1<<9) -1;
                    this.Pn[x, y] = 9;
                }
            }
            this.n = 0;
        }

        /// <summary>
        /// Clears the bit for digit n from N in place and returns the digit if exactly one
        /// candidate is left, else 0. For N = 5 (digits 1 and 3) and n = 1, N becomes 4 and 3 is
        /// returned. If N already holds a single bit for another digit, that digit is returned with
        /// N unchanged. Removing the last bit leaves 0 and returns 0. n is expected to be 1 to 9.
        /// </summary>
        private int RemoveN(int n, ref int N)
        {
		    N = N & ((1 << 9) - 1 - (1 << (n-1)));
		    switch(N){
		    case 1: return 1;
		    case 2: return 2;
		    case 4: return 3;
		    case 8: return 4;
		    case 16: return 5;
		    case 32: return 6;
		    case 64: return 7;
		    case 128: return 8;
		    case 256: return 9;
		    default: return 0;
            }
        }

        /// <summary>
        /// Loads a puzzle from Q in row-major order, Q[y*9 + x], with 0 meaning empty, so Q needs
        /// at least 81 entries. Given cells count toward n and their masks shrink to the given bit,
        /// while empty cells keep the full mask from Clear.
        /// </summary>
        public void Set(int[] Q)
        {
            this.Clear();
            for (int y = 0; y < 9; y++) // y
            {
                for (int x = 0; x < 9; x++)
                {
                    int k = Q[y * 9 + x];
                    this.T[x, y] = k;
                    if (k != 0)
                    {
                        this.n++;
                        this.P[x, y] = 1 << (k-1);
                    }
                }
            }
        }


        /// <summary>
        /// Walks the grid column by column. For each empty cell, a later search runs only when
        /// every earlier one returned 0, which means the three elimination searches finished their
        /// full loops and P for this cell is fully pruned before the hidden-single searches read
        /// it. Returns 81 as soon as the grid fills, else the count after the pass; comparing it
        /// with the count before shows whether the pass made progress.
        /// </summary>
        public int Solve()
        {
            for (int x = 0; x < 9; x++)
            {
                for (int y = 0; y < 9; y++)
                {
                    if (this.T[x, y] == 0)
                    {
                        int k = this.SearchBlock(x, y);
                        if (k != 0)
                        {
                            this.T[x, y] = k;
                            this.n++;
                            if (this.n == 81) return 81;
                        }
                        else
                        {
                            k = this.SearchHline(x, y);
                            if (k != 0)
                            {
                                this.T[x, y] = k;
                                this.n++;
                                if (this.n == 81) return 81;
                            }
                            else
                            {
                                k = this.SearchVline(x, y);
                                if (k != 0)
                                {
                                    this.T[x, y] = k;
                                    this.n++;
                                    if (this.n == 81) return 81;
                                }
                                else
                                {
                                    k = this.SearchHlineP(x, y);
                                    if (k != 0)
                                    {
                                        this.T[x, y] = k;
                                        this.n++;
                                        if (this.n == 81) return 81;
                                    }
                                    else
                                    {
                                        k = this.SearchVlineP(x, y);
                                        if (k != 0)
                                        {
                                            this.T[x, y] = k;
                                            this.n++;
                                            if (this.n == 81) return 81;
                                        }
                                        else
                                        {
                                            k = this.SearchBlockP(x, y);
                                            if (k != 0)
                                            {
                                                this.T[x, y] = k;
                                                this.n++;
                                                if (this.n == 81) return 81;
                                            }
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            return this.n;
        }
        /// <summary>
        /// Strikes each digit placed in row y from the cell's mask and returns as soon as one
        /// candidate remains. Later cells in the row are then not applied. 0 means no single
        /// candidate was reached.
        /// </summary>
        private int SearchHline(int x, int y)
        {
            for (int x0 = 0; x0 < 9; x0++)
            {
                if (T[x0, y] != 0)
                {
                    int i = RemoveN(T[x0, y], ref P[x, y]);
                    if (i != 0) return i;
                }
            }
            return 0;
        }
        /// <summary>
        /// Same elimination as SearchHline, but down column x.
        /// </summary>
        private int SearchVline(int x, int y)
        {
            for (int y0 = 0; y0 < 9; y0++)
            {
                if (T[x, y0] != 0)
                {
                    int i = RemoveN(T[x, y0], ref P[x, y]);
                    if (i != 0) return i;
                }
            }
            return 0;
        }
        /// <summary>
        /// Same elimination over the nine cells of the cell's block, located through BN, BNX and
        /// BNY; the cell itself is passed over because it is empty.
        /// </summary>
        private int SearchBlock(int x, int y)
        {
            int j, x0, y0, k;
            int m = BN[x, y];
            for (j = 0; j < 9; j++)
            {
                x0 = BNX[m, j];
                y0 = BNY[m, j];
                if (T[x0, y0] != 0)
                {
                    k = RemoveN(T[x0, y0], ref P[x, y]);
                    if (k != 0) return k;
                }
            }
            return 0;
        }

        /// <summary>
        /// Hidden single in column x. For each candidate digit of the cell, it scans the other
        /// empty cells of the column and breaks on the first that still allows that digit. Reaching
        /// y0 == 9 means no other cell can take the digit, so the mask is cut to that bit and the
        /// digit is returned. Digits are tried from 1 upward, so the lowest such digit wins.
        /// </summary>
        private int SearchVlineP(int x, int y)
        {
            int j, i, x0, y0;
            for (j = 0; j < 9; j++)
            {
                i = 1 << j;
                if ((i & P[x, y]) != 0)
                {
                    for (y0 = 0; y0 < 9; y0++)
                    {
                        x0 = x;
                        if ((y0 != y) && (T[x0, y0] == 0))
                        {
                            if ((i & P[x0, y0]) != 0) break;
                        }
                    }
                    if (y0 == 9)
                    {
                        P[x, y] = i;
                        return j + 1;
                    }
                }
            }
            return 0;
        }
        /// <summary>
        /// Same hidden-single test as SearchVlineP, across row y.
        /// </summary>
        private int SearchHlineP(int x, int y)
        {
            int j, i, x0, y0;
            for (j = 0; j < 9; j++)
            {
                i = 1 << j;
                if ((i & P[x, y]) != 0)
                {
                    for (x0 = 0; x0 < 9; x0++)
                    {
                        y0 = y;
                        if ((x0 != x) && (T[x0, y0] == 0))
                        {
                            if ((i & P[x0, y0]) != 0) break;
                        }
                    }
                    if (x0 == 9)
                    {
                        P[x, y] = i;
                        return j + 1;
                    }
                }
            }
            return 0;
        }
        /// <summary>
        /// Hidden-single test over the cell's block. The cell is excluded by comparing both
        /// coordinates, since block cells do not lie along one axis.
        /// </summary>
        private int SearchBlockP(int x, int y)
        {
            int j, i, x0, y0, k;
            // This local n is the block number and hides the field n within this method.
            int n = BN[x, y];
            for (j = 0; j < 9; j++)
            {
                i = 1 << j;
                if ((i & P[x, y]) != 0)
                {
                    for (k = 0; k < 9; k++)
                    {
                        x0 = BNX[n, k];
                        y0 = BNY[n, k];
                        if ((x0 != x || y0 != y) && T[x0, y0] == 0)
                        {
                            if ((i & P[x0, y0]) != 0) break;
                        }
                    }
                    if (k == 9)
                    {
                        P[x, y] = i;
                        return j + 1;
                    }
                }
            }
            return 0;
        }
    }
}

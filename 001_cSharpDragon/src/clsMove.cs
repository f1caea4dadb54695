using System;
using System.Collections.Generic;

namespace cSharpDragon
{
    public enum piecetype { empty, whiteMan, whiteKing, blackMan, blackKing }

    [Flags]
    public enum enHighlightField { empty = 0, mouseover = 1, moveStart = 2, moveEnd = 4, lastmove = 8 }

    /// <summary>
    /// A move as the engine writes it: "from to n captured1 .. capturedn", fields 1 to 50, more
    /// fields after the captured ones are left alone. "28 2 2 23 13 0" is a king from 28 to 2 that
    /// takes 23 and 13.
    /// </summary>
    public class clsMove
    {
        public string strMove;
        public int startPos;
        public int endPos;
        List<int> captured = new List<int>();

        public clsMove(string move)
        {
            strMove = move;
            string[] f = move.Trim().Split(new char[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
            startPos = int.Parse(f[0]);
            endPos = int.Parse(f[1]);
            int n = f.Length > 2 ? int.Parse(f[2]) : 0;
            for (int i = 0; i < n; i++) captured.Add(int.Parse(f[3 + i]));
        }

        static int row(int field) { return (field - 1) / 5; }
        static int col(int field) { return 2 * ((field - 1) % 5) + (row(field) % 2 == 0 ? 1 : 0); }
        static int field(int r, int c)
        {
            if (r < 0 || r > 9 || c < 0 || c > 9 || (r + c) % 2 == 0) return 0;
            return r * 5 + c / 2 + 1;
        }

        /// <summary>
        /// The fields the piece stands on: the start, the field where it lands after each capture
        /// and the end. After a capture that another one follows, the piece lands on the first
        /// field behind the captured piece that shares a diagonal with the next one.
        /// </summary>
        public List<int> path()
        {
            List<int> p = new List<int>();
            p.Add(startPos);
            int cur = startPos;
            for (int i = 0; i < captured.Count - 1; i++)
            {
                int c = captured[i], next = captured[i + 1];
                int dr = Math.Sign(row(c) - row(cur)), dc = Math.Sign(col(c) - col(cur));
                int r = row(c) + dr, k = col(c) + dc;
                int land = field(r, k);
                while (field(r, k) != 0)
                {
                    int f = field(r, k);
                    if (Math.Abs(row(next) - r) == Math.Abs(col(next) - k) && f != next) { land = f; break; }
                    r += dr; k += dc;
                }
                p.Add(land);
                cur = land;
            }
            p.Add(endPos);
            return p;
        }
    }

    public class clsMoveList
    {
        List<clsMove> moves = new List<clsMove>();

        public int Count { get { return moves.Count; } }

        public clsMove Item(int i) { return moves[i]; }

        public void add(string move) { moves.Add(new clsMove(move)); }

        public void clear() { moves.Clear(); }
    }
}

using System.Collections.Generic;
using Xunit;

namespace cSharpDragon.Tests
{
    public class clsMoveTests
    {
        [Fact]
        public void ManTakingTwoPiecesPassesTheFieldBetweenTheCaptures()
        {
            clsMove m = new clsMove("28 8 2 23 13 0");
            Assert.Equal(28, m.startPos);
            Assert.Equal(8, m.endPos);
            Assert.Equal(new List<int> { 28, 19, 8 }, m.path());
        }

        [Fact]
        public void KingLandsWhereItsNextCaptureLies()
        {
            // ctlBoard's own sample: a king from 28 takes 23 and 13 and flies on to 2.
            Assert.Equal(new List<int> { 28, 19, 2 }, new clsMove("28 2 2 23 13 0").path());
            // Two captures on one line: the king lands between them, then goes on.
            Assert.Equal(new List<int> { 50, 39, 28 }, new clsMove("50 28 2 44 33 0").path());
        }

        [Fact]
        public void PlainMoveGoesStraightToItsEnd()
        {
            Assert.Equal(new List<int> { 32, 28 }, new clsMove("32 28 0 0").path());
        }
    }
}

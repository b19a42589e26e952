/*
 * Unit tests that build a DIALECT_MAP_BLOCK in memory from three DIALECT_INFO entries, with no
 * database. They check its lookups by district, by dialect word and by symbol, its random symbol
 * assignment, its reset, and the range-keeping setters of DIALECT_INFO. Each test gets its own
 * block from NewBlock, so no test sees another's changes.
 */
using System.Collections;
using System.Drawing;
using Xunit;

namespace DialectDBEngine.Tests
{
    // The rules of DIALECT_MAP_BLOCK and DIALECT_INFO that need no database.
    public class DialectMapBlockTests
    {
        /// <summary>
        /// Builds one dialect entry: the params codes become its district list, and its one
        /// extra-info path comes from the word, so "가새" gets "\media\가새.wav".
        /// </summary>
        private static DIALECT_INFO NewDialect(string strWord, int nSymbol, int nColor, params string[] strCodes)
        {
            DIALECT_INFO difOne = new DIALECT_INFO();
            difOne.DialectWord = strWord;
            difOne.SnapSymbol = nSymbol;
            difOne.SymbolColor = nColor;
            difOne.DistrictCodes = new ArrayList(strCodes);
            difOne.SupInfoPaths = new ArrayList { "\\media\\" + strWord + ".wav" };
            return difOne;
        }

        private static DIALECT_MAP_BLOCK NewBlock()
        {
            DIALECT_MAP_BLOCK dmbOne = new DIALECT_MAP_BLOCK();
            dmbOne.StandardWord = "가위";
            // The three entries cover the cases: district 3801 is shared by the first two, 3501
            // belongs to the first only, and the third has no district at all.
            dmbOne.DialectWords = new ArrayList
            {
                NewDialect("가새", 0x16A0, 0x112233, "3501", "3801"),
                NewDialect("가시개", 0x16A1, 0x445566, "3801"),
                NewDialect("강개", 0x16A2, 0x778899)
            };
            return dmbOne;
        }

        [Fact]
        public void GetUsedDialect_ListsTheDialectsOfADistrict()
        {
            DIALECT_MAP_BLOCK dmbOne = NewBlock();

            // The words come back in DialectWords order, so the first entry comes before the
            // second.
            Assert.Equal(new[] { "가새", "가시개" }, dmbOne.GetUsedDialect("3801"));
            // A district no dialect uses gives one empty word, for which GetSymbol gives no symbol.
            Assert.Equal(new[] { "" }, dmbOne.GetUsedDialect("3901"));
        }

        [Fact]
        public void GetUsedDistricts_GivesTheDialectsDistrictsOrNull()
        {
            DIALECT_MAP_BLOCK dmbOne = NewBlock();

            Assert.Equal(new ArrayList { "3501", "3801" }, dmbOne.GetUsedDistricts("가새"));
            // The standard word is not among the dialect words, so null comes back rather than an
            // empty list.
            Assert.Null(dmbOne.GetUsedDistricts("가위"));
        }

        [Fact]
        public void GetSymbol_GivesSymbolAndColourOrZero()
        {
            DIALECT_MAP_BLOCK dmbOne = NewBlock();
            int nColor = 0;

            Assert.Equal(0x16A1, dmbOne.GetSymbol("가시개", ref nColor));
            Assert.Equal(0x445566, nColor);
            // The empty word, as GetUsedDialect gives for an unused district, yields symbol 0 and
            // leaves the colour from the previous call as it was.
            Assert.Equal(0, dmbOne.GetSymbol("", ref nColor));
            Assert.Equal(0x445566, nColor);
        }

        [Fact]
        public void InitRndSymbol_PicksFontSymbolsAndOpaqueColours()
        {
            DIALECT_MAP_BLOCK dmbOne = NewBlock();

            dmbOne.InitRndSymbol();

            foreach (DIALECT_INFO difOne in dmbOne.DialectWords)
            {
                Assert.InRange(difOne.SnapSymbol, 0x16A0, 0x1810);
                // Color.FromArgb reads the int as ARGB, so an alpha of 255 means every chosen
                // colour has its top byte fully set.
                Assert.Equal(255, Color.FromArgb(difOne.SymbolColor).A);
            }
        }

        [Fact]
        public void Initialize_EmptiesTheBlockAndItsDialects()
        {
            DIALECT_MAP_BLOCK dmbOne = NewBlock();
            // The entry is held before Initialize so the test can check that the reset also
            // empties the entry's own lists, not just the block's list.
            DIALECT_INFO difOne = (DIALECT_INFO)dmbOne.DialectWords[0];

            dmbOne.Initialize();

            Assert.Equal("", dmbOne.StandardWord);
            Assert.Empty(dmbOne.DialectWords);
            Assert.Empty(difOne.DistrictCodes);
            Assert.Empty(difOne.SupInfoPaths);
            // A block whose lists were never set can also be initialized without throwing.
            new DIALECT_MAP_BLOCK().Initialize();
        }

        [Fact]
        public void DialectInfo_KeepsSymbolAndFrequencyInRange()
        {
            DIALECT_INFO difOne = new DIALECT_INFO();

            // A negative symbol becomes 0, and frequency is clamped into 0..1, so -0.5 becomes 0
            // and 1.5 becomes 1, while 0.3 is kept.
            difOne.SnapSymbol = -3;
            Assert.Equal(0, difOne.SnapSymbol);
            difOne.UsedFreq = -0.5f;
            Assert.Equal(0f, difOne.UsedFreq);
            difOne.UsedFreq = 1.5f;
            Assert.Equal(1f, difOne.UsedFreq);
            difOne.UsedFreq = 0.3f;
            Assert.Equal(0.3f, difOne.UsedFreq);
        }
    }
}

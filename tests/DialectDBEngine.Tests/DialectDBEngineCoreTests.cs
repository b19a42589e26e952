/*
 * Runs DialectDBEngineCore's word lookups, its map-block build and its write-back against a
 * private copy of the built DialectDB.mdb. xUnit makes a new instance for each test, so the
 * constructor copies the database into a fresh temporary folder and opens an engine on it, and
 * Dispose closes that engine and deletes the folder. Writes made by one test therefore never reach
 * another. The expected words, codes, paths and frequencies are the contents of that built
 * database, so changing its data means changing these tests.
 */
using System;
using System.Collections;
using System.IO;
using Xunit;

namespace DialectDBEngine.Tests
{
    // DialectDBEngineCore's public calls against a copy of the built out/DialectDatabase/DialectDB.mdb.
    public class DialectDBEngineCoreTests : IDisposable
    {
        /// <summary>
        /// The text LastErrorMessage holds after a call that succeeded; OpenEngine checks for it so
        /// that a failed open stops the test at once instead of failing later on a lookup.
        /// </summary>
        private const string NOERROR_MSG = "오유 없음";
        private readonly string m_strDBPath;
        private readonly DialectDBEngineCore m_dbEngine;

        public DialectDBEngineCoreTests()
        {
            string strOut = Path.GetDirectoryName(typeof(DialectDBEngineCoreTests).Assembly.Location);
            // A GUID-named folder per instance keeps repeated or parallel runs apart; the "N"
            // format gives 32 hex digits with no hyphens.
            m_strDBPath = Path.Combine(Path.GetTempPath(), "DMapTest-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(m_strDBPath);
            // Throws if the built database is not beside the test assembly under DialectDatabase,
            // which fails every test in its constructor.
            File.Copy(Path.Combine(strOut, "DialectDatabase", "DialectDB.mdb"), Path.Combine(m_strDBPath, "DialectDB.mdb"));
            m_dbEngine = OpenEngine();
        }

        public void Dispose()
        {
            m_dbEngine.CloseConnection();
            // The recursive delete also removes subfolders, such as the empty one that
            // OpenConnection_ReportsAFolderWithoutTheDatabase makes.
            Directory.Delete(m_strDBPath, true);
        }

        private DialectDBEngineCore OpenEngine()
        {
            DialectDBEngineCore dbEngine = new DialectDBEngineCore();
            // DBPath is the folder, not the file: the tests expect the engine to look for
            // DialectDB.mdb inside it.
            dbEngine.DBPath = m_strDBPath;
            dbEngine.OpenConnection();
            Assert.Equal(NOERROR_MSG, dbEngine.LastErrorMessage);
            return dbEngine;
        }

        [Fact]
        public void StandardWord2DialectWords_ListsTheWordsDialects()
        {
            // Assert.Equal compares the arrays element by element, so the dialects must come back
            // in exactly this order.
            Assert.Equal(new[] { "정구지", "솔", "졸", "세우리", "부초" }, m_dbEngine.StandardWord2DialectWords("부추"));
        }

        [Fact]
        public void DialectWord2StandardWord_FindsTheStandardWord()
        {
            Assert.Equal("가위", m_dbEngine.DialectWord2StandardWord("가시개"));
        }

        [Fact]
        public void DialectWord2DistricCodes_ListsTheDistrictsUsingIt()
        {
            Assert.Equal(new[] { "3301", "3501", "3801" }, m_dbEngine.DialectWord2DistricCodes("정구지"));
        }

        [Fact]
        public void DialectWord2SupInformations_GivesMediaPathsUnderTheDatabaseFolder()
        {
            string[] strPaths = m_dbEngine.DialectWord2SupInformations("강냉이");

            // Stored paths are relative, use backslashes and begin with a separator, so they can
            // be appended to a folder path. The file check uses the DialectDatabase folder of the
            // build output, not the temporary copy, because only the .mdb is copied.
            Assert.Equal(new[] { "\\media\\oksusu.wav" }, strPaths);
            string strOut = Path.GetDirectoryName(typeof(DialectDBEngineCoreTests).Assembly.Location);
            Assert.True(File.Exists(Path.Combine(strOut, "DialectDatabase") + strPaths[0].Replace('\\', '/')));
        }

        [Fact]
        public void DialectWord2UsedFreq_GivesTheFrequency()
        {
            Assert.Equal(0.5f, m_dbEngine.DialectWord2UsedFreq("가새"));
        }

        [Fact]
        public void BuildDialectMapFromDatabase_FillsEveryDialect()
        {
            DIALECT_MAP_BLOCK dmbOne = new DIALECT_MAP_BLOCK();

            Assert.True(m_dbEngine.BuildDialectMapFromDatabase("옥수수", ref dmbOne));
            Assert.Equal("옥수수", dmbOne.StandardWord);
            Assert.Equal(4, dmbOne.DialectWords.Count);
            // Index 1 is the second of the four dialects of this word.
            DIALECT_INFO difOne = (DIALECT_INFO)dmbOne.DialectWords[1];
            Assert.Equal("옥시기", difOne.DialectWord);
            Assert.Equal(0.25f, difOne.UsedFreq);
            Assert.Equal(new ArrayList { "3301", "3501", "3801" }, difOne.DistrictCodes);
            Assert.Equal(new ArrayList { "\\media\\oksusu.wav" }, difOne.SupInfoPaths);
        }

        [Fact]
        public void BuildDialectMapFromDatabase_KeepsADialectNoDistrictUses()
        {
            DIALECT_MAP_BLOCK dmbOne = new DIALECT_MAP_BLOCK();

            Assert.True(m_dbEngine.BuildDialectMapFromDatabase("부추", ref dmbOne));
            // Index 4 is the last of the five dialects that the first test lists for this word;
            // the dialect stays in the block even with empty district and media lists.
            DIALECT_INFO difOne = (DIALECT_INFO)dmbOne.DialectWords[4];
            Assert.Equal("부초", difOne.DialectWord);
            Assert.Empty(difOne.DistrictCodes);
            Assert.Empty(difOne.SupInfoPaths);
        }

        [Fact]
        public void BuildDialectMapFromDatabase_FailsOnAnUnknownWord()
        {
            DIALECT_MAP_BLOCK dmbOne = new DIALECT_MAP_BLOCK();

            Assert.False(m_dbEngine.BuildDialectMapFromDatabase("없는말", ref dmbOne));
            Assert.Equal("BuildDialectMapFromDatabase() : 일치하는 방언을 찾을수 없습니다.", m_dbEngine.LastErrorMessage);
        }

        [Fact]
        public void UpdateDatabaseByDialectMapBlock_WritesDistrictsAndMedia()
        {
            DIALECT_MAP_BLOCK dmbOne = new DIALECT_MAP_BLOCK();
            m_dbEngine.BuildDialectMapFromDatabase("가위", ref dmbOne);
            // Index 3 of this word's dialects is the one read back below. Clearing and then adding
            // replaces its districts rather than extending them.
            DIALECT_INFO difOne = (DIALECT_INFO)dmbOne.DialectWords[3];
            difOne.DistrictCodes.Clear();
            difOne.DistrictCodes.Add("3701");
            difOne.DistrictCodes.Add("3901");
            difOne.SupInfoPaths.Add("\\media\\강개.wav");

            Assert.True(m_dbEngine.UpdateDatabaseByDialectMapBlock(dmbOne));
            m_dbEngine.CloseConnection();
            // The shared engine is closed and a new one is opened so that the checks read the file
            // and not the block in memory. The last check shows that another dialect of the same
            // block keeps its own districts.
            DialectDBEngineCore dbEngine = OpenEngine();
            Assert.Equal(new[] { "3701", "3901" }, dbEngine.DialectWord2DistricCodes("강개"));
            Assert.Equal(new[] { "\\media\\강개.wav" }, dbEngine.DialectWord2SupInformations("강개"));
            Assert.Equal(new[] { "2301", "2401", "2601" }, dbEngine.DialectWord2DistricCodes("가우"));
            dbEngine.CloseConnection();
        }

        [Fact]
        public void OpenConnection_ReportsAFolderWithoutTheDatabase()
        {
            // Jet fails here; SQLite would make an empty DialectDB.mdb.
            DialectDBEngineCore dbEngine = new DialectDBEngineCore();
            // Made inside the temporary folder, so Dispose removes it.
            dbEngine.DBPath = Directory.CreateDirectory(Path.Combine(m_strDBPath, "빈폴더")).FullName;

            dbEngine.OpenConnection();

            Assert.NotEqual(NOERROR_MSG, dbEngine.LastErrorMessage);
            // Both checks are needed: the open must report an error and must also leave no
            // database file behind.
            Assert.False(File.Exists(Path.Combine(dbEngine.DBPath, "DialectDB.mdb")));
        }
    }
}

/*
 * Holds dialect dictionary data in memory and moves it between that form and an OLE DB database
 * file. DialectDBEngineCore opens one connection and answers lookups in two steps: first it finds
 * a word's ID in DWordTable or SWordTable, then it reads the linked rows by that ID. It reports
 * failures through LastErrorMessage instead of throwing. BuildDialectMapFromDatabase chains these
 * lookups to fill a DIALECT_MAP_BLOCK with one DIALECT_INFO per dialect word, and
 * UpdateDatabaseByDialectMapBlock writes each word's texts and district codes back. OpenConnection
 * must run first, because the commands are bound to the connection there.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Collections;

namespace DialectDBEngine
{
	//------방언정보를 저장할 구조체------
	public class DIALECT_INFO
	{
		private string strDialectWord;        // 방언어휘형
		private int nSnapSymbol;              // 심벌번호
		private int nSymbolColor;             // 심벌색상
		private float sfUsedFreq;               // 사용율
		/// <summary>
		/// Both lists start out null. Initialize calls Clear on them for every entry, so each entry
		/// needs real lists before that runs, as BuildDialectMapFromDatabase provides.
		/// </summary>
		private ArrayList strSupInfoPaths;		// 추가적으로 설명되는 텍스트문서의 경로들..(다수일수 있으므로, Array List)
		private ArrayList strDistrictCodes;     // 사용되는 지역들(다수일수 있으므로, Array List)

		public string DialectWord
		{
			get { return strDialectWord; }
			set{	strDialectWord = value;	}
		}
		public int SnapSymbol
		{
			get { return nSnapSymbol; }
			// Negative values are stored as 0, so SnapSymbol never holds a negative number; for
			// example, -3 is stored as 0.
			set
            {
                if (value < 0)
                {
                    nSnapSymbol = 0;
                }
                else
                {
                    nSnapSymbol = value;
                }
            }
		}
		public int SymbolColor
		{
			get { return nSymbolColor; }
			set { nSymbolColor = value; }
		}
		public ArrayList SupInfoPaths
		{
			get {return strSupInfoPaths;}
			set {strSupInfoPaths = value;}
		}
		public float UsedFreq
		{
			get { return sfUsedFreq; }
			// Clamps the rate into 0..1: -0.2 is stored as 0, 1.5 as 1, and 0.4 stays 0.4.
			set
            {
                if (value < 0.0)
                {
                    sfUsedFreq = 0;
                }
                else if (value > 1)
                {
                    sfUsedFreq = 1;
                }
                else
                {
                    sfUsedFreq = value;
                }
            }
		}
		public ArrayList DistrictCodes
		{
			get {return strDistrictCodes;}
			set {strDistrictCodes = value;}
		}
	}

	//------표준어 한개 + 한개에 해당되는 방언(다수) 표현을 위한 구조체------
	public class DIALECT_MAP_BLOCK
	{
		private string strStandardWord;
		private ArrayList infoDialectWords;

		public string StandardWord
		{
			get {return strStandardWord;}
			set {strStandardWord = value;}
		}
		public ArrayList DialectWords
		{
			get {return infoDialectWords;}
			set {infoDialectWords = value;}
		}
		/// <summary>
		/// Resets the block for reuse. It empties the standard word, clears each entry's district
		/// and text lists, then empties DialectWords itself; a null DialectWords is left null.
		/// </summary>
		public void Initialize()
		{
			strStandardWord = "";
            if (this.DialectWords == null)
            {
                return;
            }
            foreach (DIALECT_INFO difOne in this.DialectWords)
            {
                difOne.DistrictCodes.Clear();
                difOne.SupInfoPaths.Clear();
            }
			this.DialectWords.Clear();
		}
		//입력된 지역을 사용하는 방언들 가져오기
		public string[] GetUsedDialect(string DistrictCode)
        {
			string DialectString = "";
			string strComma = ",";
			char[] chComma = strComma.ToCharArray();
            int i;
            foreach (DIALECT_INFO difOne in this.infoDialectWords)
            {
                for (i = 0; i < difOne.DistrictCodes.Count; i++)
                {
                    if (difOne.DistrictCodes[i].ToString() == DistrictCode)
                    {
                        DialectString += difOne.DialectWord;
                        DialectString += strComma;
                        // Stops at the first matching code, so a word that lists the same code
                        // twice is added only once.
                        break;
                    }
                }
            }
			DialectString = DialectString.Trim(chComma);
			return DialectString.Split(chComma);
		}
		//입력된 어휘를 사용하는 지역들의 배열 가져오기...
		public ArrayList GetUsedDistricts(string DialectString)
        {
            foreach (DIALECT_INFO difOne in this.infoDialectWords)
            {
				if (difOne.DialectWord.ToString() == DialectString)
                {
					return difOne.DistrictCodes;
				}
			}
			return null;
		}

        // 심벌 및 컬러 초기화 (저장소에는 저장을 못하고 오직 초기화만 가능함...)
		public void InitRndSymbol()
		{
            Random rnd;
            rnd = new Random();
			foreach(DIALECT_INFO difOne in this.DialectWords)
            {
              	difOne.SnapSymbol = 5792 + rnd.Next(369);
				difOne.SymbolColor = System.Drawing.Color.FromArgb(255, rnd.Next(255), rnd.Next(255), rnd.Next(255)).ToArgb();
            }
		}

		// 해당 해휘와 일치하는 심벌 번호와 컬러 리턴..
		public int GetSymbol(string DialectString, ref int nColor)
		{
            foreach (DIALECT_INFO difOne in this.DialectWords)
            {
				if (difOne.DialectWord == DialectString)
                {
					nColor = difOne.SymbolColor;
					return difOne.SnapSymbol;
				}
			}
			return 0;
		}
	}

	//--------------데이터베이스 사전 처리 클래스[5]------------------
	public class DialectDBEngineCore
	{
		//[1] 사용자 지정 상수
		private const string NOERROR_MSG = "오유 없음";

		//[2] 사용자 지정 변수
		public string DBCONNECT_STRING;		// DiaLectDB.mdb 연결 문자열...

		//[3] 사용자 정의 오브젝트...
		private OleDbConnection  m_dbDialectConnection;		//방언 사전 데이터베이스와의 연결 개체
		/// <summary>
		/// One adapter and one SELECT command are reused by every lookup through
		/// FillDataSetwithSQLSelect, which rewrites the command text and parameters on each call.
		/// </summary>
		private OleDbDataAdapter m_dbDialectAdapter;		//방언 사전 데이터베이스 수신기
		private OleDbCommand     m_cmdSelect;					//데이터베이스 SELECT 명령 수행기
		private OleDbCommand     m_cmdDelete;					//데이터베이스 DELETE 명령 수행기
		private OleDbCommand     m_cmdInsert;					//데이터베이스 Insert 명령 수행기
		
		/// <summary>
		/// Each lookup clears the DataSets it uses when it starts and again on success. After a
		/// failed lookup, the rows stay until the next call clears them.
		/// </summary>
		private DataSet m_dsDWords;              //방언어 테이블 저장
		private DataSet m_dsSWords;              //표준어 테이블 저장
		private DataSet m_dsDistricts;         //지역 정보 테이블 저장
		private DataSet m_dsSupInfs;             //추가설명 테이블 저장

		//[4]사용자 지정 변수
		private string m_strSQLCode;				//사용할 SQL 명령어를 저장할 변수
		private string m_strDBPath;					//데이터베이스 파일이 위치한 경로
		/// <summary>
		/// Each public method of this class sets this: NOERROR_MSG on success, a message on
		/// failure. Callers read it through LastErrorMessage.
		/// </summary>
		private string m_strLastError;				//오유 메시지 정보를 저장

		//[5] 프로퍼티 정의
        public string LastErrorMessage
        {
            get { return m_strLastError; }
        }
        public string DBPath
        {
            get { return m_strDBPath; }
            set { m_strDBPath = value; }
        }

		//생성자
		public DialectDBEngineCore()
		{
			// The connection itself is created only in OpenConnection, so CloseConnection depends
			// on OpenConnection having run first.
			m_dbDialectAdapter = new OleDbDataAdapter();
			m_cmdSelect        = new OleDbCommand();
            m_cmdDelete        = new OleDbCommand();
            m_cmdInsert        = new OleDbCommand();
			m_dsDWords         = new DataSet();
			m_dsSWords         = new DataSet();
			m_dsDistricts      = new DataSet();
			m_dsSupInfs        = new DataSet();
            m_strLastError     = NOERROR_MSG;
		}

		//--------DialectDB 데이터베이스 접속 및 해제 함수-------
		public void OpenConnection()
		{
			try
			{
				// The file path is DBPath plus a backslash plus DialectDB.mdb; a DBPath of D:\Dict
				// gives Data Source = D:\Dict\DialectDB.mdb. Set DBPath before calling.
				DBCONNECT_STRING   = "Provider = Microsoft.Jet.OLEDB.4.0;" + "Data Source = " + m_strDBPath + "\\DialectDB.mdb"; 
				m_dbDialectConnection = new OleDbConnection(DBCONNECT_STRING);
				m_dbDialectConnection.Open();

				// All three commands share this connection. Calling OpenConnection again creates a
				// new connection and rebinds them to it.
				m_cmdSelect.CommandType = CommandType.Text;
                m_cmdSelect.Connection  = m_dbDialectConnection;

				m_cmdDelete.CommandType = CommandType.Text;
                m_cmdDelete.Connection  = m_dbDialectConnection;

				m_cmdInsert.CommandType = CommandType.Text;
                m_cmdInsert.Connection  = m_dbDialectConnection;
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return;
			}
			m_strLastError = NOERROR_MSG;
		}
		public void CloseConnection()
		{
			m_dbDialectConnection.Close();
			m_strLastError = NOERROR_MSG;
		}


		//------데이터베이스에서 검색관련 함수들...
		//어휘 형태가 입력되었을 때 표준어 형태 가져오기
		public string DialectWord2StandardWord(string strDialectWord)
		{
			string strTableName;
            string strReturnString;

			try
            {
				m_dsDWords.Clear();
				m_dsSWords.Clear();

                strReturnString = "";

				m_strSQLCode = "SELECT [SWID] FROM DWordTable";
                // The word is bound as a positional OLE DB parameter, matched to the ? marker by
                // FillDataSetwithSQLSelect.
                m_strSQLCode += " WHERE [WordName] = ?";
				strTableName = "DWordTable";
                FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDWords, strDialectWord);
                if (IsTableWithoutRecord(m_dsDWords, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 방언ID가 존재하지 않습니다.";
					return null;
				}
				// If several dialect rows share the word, only the first row's SWID is used.
				string strSWID = m_dsDWords.Tables["DWordTable"].Rows[0]["SWID"].ToString();
				
				m_strSQLCode = "SELECT [WordName] FROM SWordTable";
				m_strSQLCode += " WHERE [ID] = " + strSWID;
				strTableName = "SWordTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsSWords);
                if (IsTableWithoutRecord(m_dsSWords, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 표준어가 존재하지 않습니다.";
					return null;
				}
                strReturnString = m_dsSWords.Tables["SWordTable"].Rows[0]["WordName"].ToString();
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return null;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
            m_dsSWords.Clear();
			return strReturnString;
		}

		//표준어가 입력되었을 때 방언 형태 가져오기
		public string[] StandardWord2DialectWords(string strStandardWord)
		{
			string strTableName;
			string[] strDialectWords = null;

			try
			{
				m_dsDWords.Clear();
				m_dsSWords.Clear();
				
				m_strSQLCode = "SELECT [ID] FROM SWordTable";
				m_strSQLCode += " WHERE [WordName] = ?";
				strTableName = "SWordTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsSWords, strStandardWord);
                if (IsTableWithoutRecord(m_dsSWords, strTableName))
                {
					m_strLastError = "StandardWord2DialectWords() : 일치하는 표준어ID가 존재하지 않습니다.";
					return null;
				}
                string strSWID = m_dsSWords.Tables["SWordTable"].Rows[0]["ID"].ToString();

				m_strSQLCode = "SELECT [WordName] FROM DWordTable";
				m_strSQLCode += " WHERE [SWID] = " + strSWID;
				strTableName = "DWordTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDWords);
                if (IsTableWithoutRecord(m_dsDWords, strTableName))
                {
					m_strLastError = "StandardWord2DialectWords() : 일치하는 방언들이 존재하지 않습니다.";
					return null;
				}
				int nRowCount = m_dsDWords.Tables["DWordTable"].Rows.Count;
                int i=0;
                strDialectWords = new string[nRowCount];
                foreach (DataRow drdOne in m_dsDWords.Tables["DWordTable"].Rows)
                {
                    strDialectWords[i] = drdOne["WordName"].ToString();
                    i++;
                }
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return null;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
			m_dsSWords.Clear();
			return strDialectWords;
		}

		//어휘 형태가 주어졌을 때 관련 지역코드를 가져오기
		public string[] DialectWord2DistricCodes(string strDialectWord)
		{
			string strTableName;
			string[] strDistrCodes = null;

			try
			{
				m_dsDWords.Clear();
				m_dsDistricts.Clear();
				
				m_strSQLCode = "SELECT [ID] FROM DWordTable";
				m_strSQLCode += " WHERE [WordName] = ?";
				strTableName = "DWordTable";
                FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDWords, strDialectWord);
                if (IsTableWithoutRecord(m_dsDWords, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 방언ID가 존재하지 않습니다.";
					return null;
				}
				string strDWID = m_dsDWords.Tables[strTableName].Rows[0]["ID"].ToString();

				m_strSQLCode = "SELECT * FROM DWAreaTable";
				m_strSQLCode += " WHERE [DWID] = " + strDWID;
				strTableName = "DWAreaTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDistricts);
                if (IsTableWithoutRecord(m_dsDistricts, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 지역코드들이 존재하지 않습니다.";
					return null;
				}
				int nRowCount = m_dsDistricts.Tables[strTableName].Rows.Count;
				int i=0;
				strDistrCodes = new string[nRowCount];
                foreach (DataRow drdOne in m_dsDistricts.Tables[strTableName].Rows)
                {
                    strDistrCodes[i] = drdOne["UAID"].ToString();
                    i++;
                }
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return null;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
			m_dsDistricts.Clear();
			return strDistrCodes;
		}

		//어휘 형태가 주어졌을 때 관련 추가정보를 가져오기
		public string[] DialectWord2SupInformations(string strDialectWord)
		{
			string strTableName;
			string[] strSupInfos = null;

			try
			{
				m_dsDWords.Clear();
				m_dsSupInfs.Clear();
				
				m_strSQLCode = "SELECT [ID] FROM DWordTable";
				m_strSQLCode += " WHERE [WordName] = ?";
				strTableName = "DWordTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDWords, strDialectWord);
                if (IsTableWithoutRecord(m_dsDWords, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 방언ID가 존재하지 않습니다.";
					return null;
				}
				string strDWID = m_dsDWords.Tables[strTableName].Rows[0]["ID"].ToString();

				m_strSQLCode = "SELECT * FROM DWSupInfTable";
				m_strSQLCode += " WHERE [DWID] = " + strDWID;
				strTableName = "DWSupInfTable";
                FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsSupInfs);
                if (IsTableWithoutRecord(m_dsSupInfs, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 추가정보들이 존재하지 않습니다.";
					return null;
				}
				int nRowCount = m_dsSupInfs.Tables[strTableName].Rows.Count;
                int i=0;
                strSupInfos = new string[nRowCount];
                foreach (DataRow drdOne in m_dsSupInfs.Tables[strTableName].Rows)
                {
                    strSupInfos[i] = drdOne["Contents"].ToString();
                    i++;
                }
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return null;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
			m_dsSupInfs.Clear();
			return strSupInfos;
		}


		//어휘 형태가 주어졌을 때 관련 사용율을 가져오기
		public float DialectWord2UsedFreq(string strDialectWord)
		{
			string strTableName;
			float sfReturn = 0;

			try
			{
				m_dsDWords.Clear();
				
				m_strSQLCode = "SELECT [ID], [UsedFreq] FROM DWordTable";
				m_strSQLCode += " WHERE [WordName] = ?";
				strTableName = "DWordTable";
				FillDataSetwithSQLSelect(m_strSQLCode, strTableName, m_dsDWords, strDialectWord);
                if (IsTableWithoutRecord(m_dsDWords, strTableName))
                {
					m_strLastError = "DialectWord2StandardWord() : 일치하는 방언ID가 존재하지 않습니다.";
					return 0;
				}
                // A DBNull or non-numeric value makes Convert.ToSingle throw; the catch below
                // turns that into a 0 result.
                sfReturn = Convert.ToSingle(m_dsDWords.Tables[strTableName].Rows[0]["UsedFreq"]);
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return 0;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
			return sfReturn;
		}


		//표준어가 주어졌을 때 이것이 포함되는 어휘들을 가져오기..
		public bool BuildDialectMapFromDatabase(string strStandardWord, ref DIALECT_MAP_BLOCK dmbOne)
		{
			string[] arrDiaWords = StandardWord2DialectWords(strStandardWord);
            if (arrDiaWords != null)
            {
				// dmbOne must be non-null. Initialize clears the lists of any existing entries
				// before the new ones are added.
				dmbOne.Initialize();
				dmbOne.StandardWord = strStandardWord;
				int nWords = arrDiaWords.Length;
                if (dmbOne.DialectWords == null)
                {
					dmbOne.DialectWords = new ArrayList();
				}
				else
                {
					dmbOne.DialectWords.Clear();
				}
				for(int i=0; i<nWords; i++)
				{
					DIALECT_INFO dfOne = new DIALECT_INFO();
					dfOne.DistrictCodes = new ArrayList();
					dfOne.SupInfoPaths = new ArrayList();
					dfOne.DialectWord = arrDiaWords[i];
					dfOne.SnapSymbol = 0;
					// Whatever the database holds, the UsedFreq setter clamps it into 0..1; a
					// failed lookup gives 0.
					dfOne.UsedFreq = DialectWord2UsedFreq(dfOne.DialectWord);
					
					string[] arrSupInfos = DialectWord2SupInformations(dfOne.DialectWord);
                    // When a lookup finds nothing, the list stays empty rather than null, so later
                    // Initialize and Get calls can still use it.
                    if (arrSupInfos != null)
                    {
                        for (int j = 0; j < arrSupInfos.Length; j++)
                        {
                            dfOne.SupInfoPaths.Add(arrSupInfos[j]);
                        }
					}
					string[] arrAreaCodes = DialectWord2DistricCodes(dfOne.DialectWord);
                    if (arrAreaCodes != null)
                    {
                        for (int j = 0; j < arrAreaCodes.Length; j++)
                        {
                            dfOne.DistrictCodes.Add(arrAreaCodes[j]);
                        }
					}
					dmbOne.DialectWords.Add(dfOne);
				}
				// Success is reported once the dialect list is found, whatever the per-word
				// lookups returned.
				m_strLastError = NOERROR_MSG;
				return true;
			}
			m_strLastError = "BuildDialectMapFromDatabase() : 일치하는 방언을 찾을수 없습니다.";
			return false;
		}

		//데이터베이스를 갱신하기....(추가설명 정보 $ 사용하는 지역코드)
		public bool UpdateDatabaseByDialectMapBlock(DIALECT_MAP_BLOCK dmb)
        {
			int nDialectWords = dmb.DialectWords.Count;
			try
            {
                foreach (DIALECT_INFO difOne in dmb.DialectWords)
                {
                    m_strSQLCode = "SELECT [ID] FROM DWordTable";
                    m_strSQLCode += " WHERE [WordName] = ?";
                    String strDWTableName = "DWordTable";
                    // Clearing before each fill makes Rows[0] this word's row, not one left over
                    // from the previous word.
                    m_dsDWords.Clear();
                    FillDataSetwithSQLSelect(m_strSQLCode, strDWTableName, m_dsDWords, difOne.DialectWord);
                    // A word absent from DWordTable makes Rows[0] throw, which the catch turns
                    // into a false result.
                    String strDWID = m_dsDWords.Tables[strDWTableName].Rows[0]["ID"].ToString();
                    UpdateDialectDBCore(strDWID, difOne.SupInfoPaths, "DWSupInfTable", "Contents");
                    UpdateDialectDBCore(strDWID, difOne.DistrictCodes, "DWAreaTable", "UAID");
                }
			}
			catch(Exception Error)
			{
				m_strLastError = Error.Message;
				return false;
			}
			m_strLastError = NOERROR_MSG;
			m_dsDWords.Clear();
			return true;
		}

        //SQL문과 데이터 집합을 넘겨주어 데이터 셋 채우기
        private void FillDataSetwithSQLSelect(string strSQLCode, string strTableName, DataSet dset, params object[] paramValues)
        {
            // Binds each value in order to the next ? marker, and a null value is bound as an
            // empty string. Calls with no values clear any parameters left from the previous
            // query.
            m_cmdSelect.CommandText = strSQLCode;
            m_cmdSelect.Parameters.Clear();
            foreach (object objValue in paramValues)
            {
                m_cmdSelect.Parameters.AddWithValue("?", objValue ?? "");
            }
            m_dbDialectAdapter.SelectCommand = m_cmdSelect;
            // Fill adds rows to the named table without removing earlier ones, which is why each
            // caller clears the DataSet before querying.
            m_dbDialectAdapter.Fill(dset, strTableName);
        }

        //데이터 셋속의 테이블에 데이터가 존재하지 않는지를 확인한다.
        private bool IsTableWithoutRecord(DataSet dset, string strTableName)
        {
            // True when the named table has no rows; the table must already exist in dset.
            if (dset.Tables[strTableName].Rows.Count >= 1)
            {
                return false;
            }
            return true;
        }


        // 데이터 베이스에 저장하기...
        private void UpdateDialectDBCore(string strDWID, ArrayList arrValues, string strTableName, string strColumnName)
        {
			//1단계 : 모두 지우기...
			m_strSQLCode  = "DELETE FROM " + strTableName;
			m_strSQLCode += " WHERE [DWID] = " + strDWID;
            m_cmdDelete.CommandText = m_strSQLCode;
            m_cmdDelete.CommandType = CommandType.Text;
            m_cmdDelete.ExecuteNonQuery();

			//2단계 : 삽입하기...
            if (arrValues != null)
            {
                foreach (object objOne in arrValues)
                {
                    m_strSQLCode  = "INSERT INTO " + strTableName + " ";
                    m_strSQLCode += "(DWID, " + strColumnName + ") VALUES ";
                    m_strSQLCode += "(" + strDWID + ", ?)";
                    m_cmdInsert.CommandText = m_strSQLCode;
                    m_cmdInsert.CommandType = CommandType.Text;
                    m_cmdInsert.Parameters.Clear();
                    m_cmdInsert.Parameters.AddWithValue("?", objOne.ToString());
                    m_cmdInsert.ExecuteNonQuery();
                }
            }
		}
	}
}

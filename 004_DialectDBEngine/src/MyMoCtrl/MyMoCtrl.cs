/*
 * Wraps a MapObjects2 map control in a user control for panning, zooming and picking districts on
 * a map layer named "A_District", and overlays per-district dialect symbols taken from
 * DialectData. The chosen tool is an int in m_toolStatus, and the mouse handlers dispatch on it
 * together with the Shift/Ctrl state. Every zoom goes through ZoomMap, which sets the extent as a
 * fraction of the full extent, stores that fraction in m_zoomFactor and restyles the district
 * layer. Once layer 0 has drawn and the factor is at or below 0.4, district names and dialect
 * symbols are painted onto the supplied device context. A left click with the select tool raises
 * SelectedDistrict for the district under the pointer.
 */
using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Windows.Forms;
using AxMapObjects2;
using MapObjects2;
using DialectDBEngine;

namespace MyMoCtrl
{
	/// <summary>
	/// Summary description for MyMoCtrl.
	/// </summary>
	public class MyMoCtrl : System.Windows.Forms.UserControl
	{
		/// <summary>
		/// Zoom-factor threshold shared by ChangeMapLayer and axMap_AfterLayerDraw. Above it the
		/// districts are transparent and unlabelled; at or below it they are gray-filled and get
		/// names and symbols.
		/// </summary>
		const double m_SwitchZoomFactor = 0.4;
		public AxMap axMap;
		/// <summary>
		/// Holds a ToolTypeConstants value as an int. Set it through ToolStatus so the map cursor
		/// is updated too.
		/// </summary>
		private int m_toolStatus;
		private MousePointerConstants prevPointer;
		private TextSymbol gDistrictSym;

		public DialectDBEngineCore dbEngine;
		/// <summary>
		/// Source of the dialect words and symbols for each district code. DisplaySymbol draws
		/// nothing while its StandardWord is empty.
		/// </summary>
		private DIALECT_MAP_BLOCK m_DialectData;		

		/// <summary>
		/// Width of the current extent as a fraction of the full extent, so 1.0 is the whole map.
		/// It is only updated by a successful ZoomMap.
		/// </summary>
		private double m_zoomFactor;
		public DIALECT_MAP_BLOCK DialectData
		{
			get{return m_DialectData;}
			set{ m_DialectData = value;}
		 }
		 public int ToolStatus
		{
			get{ return m_toolStatus;}
			// Values outside the toolSelect..toolZoomRect range fall back to toolSelect. The
			// switch below is not part of the else, so the cursor is reapplied on every
			// assignment, including the self-assignment in axMap_MouseMoveEvent.
			set{	if( value <(int)ToolTypeConstants.toolSelect || value >(int)ToolTypeConstants.toolZoomRect )
						m_toolStatus = (int)ToolTypeConstants.toolSelect;
					else
						m_toolStatus = value;
						switch( m_toolStatus)
						{
							case (int)ToolTypeConstants.toolSelect: axMap.MousePointer = MousePointerConstants.moArrow; break;
							case (int)ToolTypeConstants.toolZoomIn: axMap.MousePointer = MousePointerConstants.moZoomIn; break;
							case (int)ToolTypeConstants.toolZoomOut: axMap.MousePointer = MousePointerConstants.moZoomOut; break;
							case (int)ToolTypeConstants.toolPan: axMap.MousePointer = MousePointerConstants.moPan; break;
							case (int)ToolTypeConstants.toolZoomRect: axMap.MousePointer = MousePointerConstants.moCross; break;
							default: axMap.MousePointer = MousePointerConstants.moArrow; break;
						}

					}
				}
		public double ZoomFactor
		{
			get{ return m_zoomFactor;}
			// Values outside 0..1 are ignored without error. Setting the factor does not move the
			// map; only ZoomMap changes the extent.
			set{ if( value >= 0.0 && value <= 1.0 )
							m_zoomFactor = value;
					}
		}

		public bool ViewDistrictName
		{
			get{return _bViewDistrictName;}
			set{_bViewDistrictName = value;}
		}
		/// <summary>
		/// Defaults to showing district names. DrawDistrictName returns early when this is false.
		/// </summary>
		private bool _bViewDistrictName=true;

		private System.ComponentModel.Container components = null;

		public MyMoCtrl()
		{
			InitializeComponent();
			// Docking overrides the small designer size so the map fills the whole control.
			this.axMap.Dock = System.Windows.Forms.DockStyle.Fill;
			m_toolStatus = (int)ToolTypeConstants.toolSelect;
			// A fresh control shows the full extent, so the zoom tools start from a factor of 1.
			m_zoomFactor = 1.0;
			// Smallest extent width ZoomMap will accept, in map units. Any zoom whose scaled
			// full-extent width would be 1000 or less is refused.
			axMap.MinWidth = 1000;
			dbEngine = new DialectDBEngineCore();
			m_DialectData = new DIALECT_MAP_BLOCK();
			// DialectWords starts as an empty list so the data block is usable before anything is
			// loaded.
			m_DialectData.DialectWords = new ArrayList();
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.Resources.ResourceManager resources = new System.Resources.ResourceManager(typeof(MyMoCtrl));
			this.axMap = new AxMapObjects2.AxMap();
			((System.ComponentModel.ISupportInitialize)(this.axMap)).BeginInit();
			this.SuspendLayout();
			// 
			// axMap
			// 
			this.axMap.Location = new System.Drawing.Point(56, 80);
			this.axMap.Name = "axMap";
			this.axMap.OcxState = ((System.Windows.Forms.AxHost.State)(resources.GetObject("axMap.OcxState")));
			this.axMap.Size = new System.Drawing.Size(88, 40);
			this.axMap.TabIndex = 0;
			this.axMap.BeforeTrackingLayerDraw += new AxMapObjects2._DMapEvents_BeforeTrackingLayerDrawEventHandler(this.axMap_BeforeTrackingLayerDraw);
			this.axMap.MouseDownEvent += new AxMapObjects2._DMapEvents_MouseDownEventHandler(this.axMap_MouseDownEvent);
			this.axMap.AfterLayerDraw += new AxMapObjects2._DMapEvents_AfterLayerDrawEventHandler(this.axMap_AfterLayerDraw);
			this.axMap.AfterTrackingLayerDraw += new AxMapObjects2._DMapEvents_AfterTrackingLayerDrawEventHandler(this.axMap_AfterTrackingLayerDraw);
			this.axMap.KeyDownEvent += new AxMapObjects2._DMapEvents_KeyDownEventHandler(this.axMap_KeyDownEvent);
			this.axMap.MouseMoveEvent += new AxMapObjects2._DMapEvents_MouseMoveEventHandler(this.axMap_MouseMoveEvent);
			this.axMap.MouseUpEvent += new AxMapObjects2._DMapEvents_MouseUpEventHandler(this.axMap_MouseUpEvent);
			// 
			// MyMoCtrl
			// 
			this.Controls.Add(this.axMap);
			this.Name = "MyMoCtrl";
			this.Size = new System.Drawing.Size(208, 184);
			((System.ComponentModel.ISupportInitialize)(this.axMap)).EndInit();
			this.ResumeLayout(false);

		}
		#endregion

		/// <summary>
		/// Re-publishes the map's mouse-move arguments to hosts, raised from axMap_MouseMoveEvent
		/// after the cursor check.
		/// </summary>
		public delegate void MouseMoveEventHandler(object sender, _DMapEvents_MouseMoveEvent e);
		public event MouseMoveEventHandler MouseMove;

		protected virtual void OnMouseMove(Object sender, _DMapEvents_MouseMoveEvent e)
		{
			if( MouseMove != null)
				MouseMove(sender, e);
		}

		/// <summary>
		/// Raised on a select-tool click with the district's dialect words, its name field and its
		/// objectcode.
		/// </summary>
		public delegate void SelectedDistrictEventHandler(string[] Dialects, string DistrictName, string DistrictCode);
		public event SelectedDistrictEventHandler SelectedDistrict;

		protected virtual void OnSelectedDistrict(string[] Dialects, string DistrictName, string DistrictCode)
		{
			if( SelectedDistrict != null)
				SelectedDistrict(Dialects, DistrictName, DistrictCode);
		}

		#region Map Event Handler	
		private void axMap_MouseDownEvent(object sender, AxMapObjects2._DMapEvents_MouseDownEvent e)
		{
			prevPointer = axMap.MousePointer;
			// Panning starts either with the pan tool and no modifier, or with any other tool when
			// the shift mask is 2 (Ctrl in the ActiveX key-state bits) and the left button is
			// pressed.
			if( (m_toolStatus == (int)ToolTypeConstants.toolPan && e.shift == 0) ||
				(m_toolStatus != (int)ToolTypeConstants.toolPan && e.shift == 2 && e.button == 1)) 
			{				
				axMap.Pan();
			}
			else if( m_toolStatus == (int)ToolTypeConstants.toolZoomRect && e.shift == 0 && e.button == 1	)
			{
				MapObjects2.Rectangle dragRect = axMap.TrackRectangle();
				float ox = 0;
				float oy =0;
				if( ! dragRect.Equals(null) )
				{
					double f;
					// The new factor is the drag width over the full-extent width. For example, a
					// 20000-wide drag on a 100000-wide map gives 0.2.
					f = dragRect.Width/axMap.FullExtent.Width;
					// The drag centre is turned into screen coordinates because ZoomMap maps them
					// back to a map point.
					axMap.FromMapPoint(dragRect.Center, ref ox, ref oy);
					ZoomMap( f, (int)ox, (int)oy);
				}
			}
		}

		private void axMap_MouseUpEvent(object sender, AxMapObjects2._DMapEvents_MouseUpEvent e)
		{
			// this function makes the map to zoomin, zoomout
			// when Shift+left button, it works like zoom in
			// when Shift+right button, it works like zoom out
			if( e.shift == 1 && e.button == 1 && m_toolStatus != (int)ToolTypeConstants.toolZoomIn)
			{
				// Shift+left zooms in to 0.8 of the current factor (1.0 becomes 0.8). When the
				// zoom-in tool is already active, control falls through to the tool branch below,
				// which does the same.
				ZoomMap( m_zoomFactor*0.8, e.x, e.y);
			}
			else if( e.shift == 1 && e.button == 2 && m_toolStatus != (int)ToolTypeConstants.toolZoomOut)
			{
				// Shift+right multiplies the factor by 1.25, for example 0.5 to 0.625. From 0.8
				// the result is 1.0, which ZoomMap refuses, so the map never zooms out to the full
				// extent this way.
				ZoomMap( m_zoomFactor*1.25, e.x, e.y);
			}
			else if( m_toolStatus == (int)ToolTypeConstants.toolZoomIn)
				ZoomMap( m_zoomFactor*0.8, e.x, e.y);
			else if( m_toolStatus == (int)ToolTypeConstants.toolZoomOut)
				ZoomMap( m_zoomFactor*1.25, e.x, e.y);
			else if( m_toolStatus == (int)ToolTypeConstants.toolPan || m_toolStatus == (int)ToolTypeConstants.toolZoomRect)
			{
			}
			else if( e.shift== 0 && e.button ==1)
			{
				/* 포인트 선택툴일경우 선택한 위치의 방언지점상에 마우스 포인터를 
				 * 놓았을 경우 그 방언지점의 방언정보를 가져오는 코드 추가
				*/
				/* 실제 대상면적은 화면위치에 해당하는 맵의 좌표에서 변환후 다시 설정한다. */
				MapObjects2.Point clickPoint = axMap.ToMapPoint( e.x, e.y );
				MapLayer mlayer = (MapLayer)axMap.Layers.Item("A_District");
				MapObjects2.Recordset sResult = mlayer.SearchShape(
					clickPoint,SearchMethodConstants.moPointInPolygon," ");
				if( !sResult.EOF )
				{
					// Advances Count-1 times, so when polygons overlap the last matching record is
					// the one reported.
					for( int k = 0; k < sResult.Count - 1; k++ )
					{
						sResult.MoveNext();
					}

					MapObjects2.Polygon pg = (MapObjects2.Polygon)sResult.Fields.Item("shape").Value;
					axMap.FlashShape(pg, 1);
					/* Name 가져오기 ( ObjectCode 와 시도 이름 )*/
					string name = sResult.Fields.Item("name").ValueAsString;
					string DistrictCode = sResult.Fields.Item("objectcode").ValueAsString;

					// Dialect words are looked up by objectcode, not by name.
					OnSelectedDistrict(m_DialectData.GetUsedDialect(DistrictCode),
						name, 
						DistrictCode);
				}
			}
		}

		public bool ZoomMap(double factor, int ox, int oy)
		{
			// The factor is absolute against the full extent, not relative to the current view.
			// With a 100000-wide full extent, factors at or below 0.01 give widths of 1000 or less
			// and are rejected.
			if( axMap.FullExtent.Width * factor <= axMap.MinWidth)
				return false;
			// A factor of 1 or more is refused here, so this overload cannot return to the full
			// extent. The Point overload has no such check.
			if( factor >= 1 )
				return false;

			MapObjects2.Rectangle r;
			MapObjects2.Point p = axMap.ToMapPoint(ox, oy);
			r = axMap.FullExtent;
			r.ScaleRectangle(factor);
			// The scaled full extent is re-centred on the clicked point rather than on the current
			// view centre.
			r.Offset(p.X - r.Center.X, p.Y - r.Center.Y);
			axMap.Extent = r;
			m_zoomFactor = factor;			
			// Must run after m_zoomFactor is updated, since the fill style is chosen from it.
			ChangeMapLayer();
			axMap.Refresh();
			return true;
		}

		/// <summary>
		/// Same as the screen-coordinate overload but takes a map point, and accepts factors of 1
		/// or more.
		/// </summary>
		public bool ZoomMap(double factor, MapObjects2.Point cp)
		{
			if( axMap.FullExtent.Width * factor <= axMap.MinWidth)
				return false;

			MapObjects2.Rectangle r;
			r = axMap.FullExtent;
			r.ScaleRectangle(factor);
			r.Offset(cp.X - r.Center.X, cp.Y - r.Center.Y);
			axMap.Extent = r;
			m_zoomFactor = factor;
			ChangeMapLayer();
			axMap.Refresh();
			return true;
		}
		private void ChangeMapLayer()
		{
			MapLayer mlayer = (MapLayer)axMap.Layers.Item("A_District");	
		   // For example, 0.5 gives a transparent fill and 0.4 or below gives a gray fill.
		   if(m_zoomFactor > m_SwitchZoomFactor )
				mlayer.Symbol.Style = (short)FillStyleConstants.moTransparentFill;
			else
				mlayer.Symbol.Style = (short)FillStyleConstants.moGrayFill;
		}
		private void axMap_KeyDownEvent(object sender, AxMapObjects2._DMapEvents_KeyDownEvent e)
		{
			// Shift and Ctrl only change the cursor here. axMap_MouseMoveEvent restores the tool
			// cursor once neither key is held.
			if( e.shift == 1 )
				axMap.MousePointer = MousePointerConstants.moZoom;
			if( e.keyCode == (short)Keys.ControlKey )
				axMap.MousePointer = MousePointerConstants.moPan;
		
		}
		
		private void axMap_AfterTrackingLayerDraw(object sender, AxMapObjects2._DMapEvents_AfterTrackingLayerDrawEvent e)
		{
			//Drawing Optimization
			GC.Collect();
		}

		private void axMap_BeforeTrackingLayerDraw(object sender, AxMapObjects2._DMapEvents_BeforeTrackingLayerDrawEvent e)
		{
		}

		private void DisplaySymbol( int hDC)
		{
			// With no standard word selected there is nothing to mark, so the overlay is skipped.
			if( m_DialectData.StandardWord == "")
				return;

			MapLayer mlayer;
			string districtCode="";
			MapObjects2.Recordset sResult;

			MapObjects2.Point p;
			MapObjects2.Polygon pg;
			string symbol = "";
			int symbolCode;
			Graphics graphics;

			Font drawFont;
			float x=0, y=0;
			
			Brush textBrush;
			int symbolColor = 0;

			/* Create graphics object for drawing.*/
			graphics = Graphics.FromHdc( new IntPtr(hDC));

			/* Load Spatial Object Layers */
			/* District Name, Boundary, Dialect Groups */
			mlayer = (MapLayer)axMap.Layers.Item("A_District");

			/* search all shape with the Mapextent */
			sResult = mlayer.SearchShape(axMap.Extent, SearchMethodConstants.moEdgeTouchOrAreaIntersect,"");   

			/* Create font.*/
			drawFont = new Font("Test", axMap.FromMapDistance(200));

			while( !sResult.EOF )
			{
				districtCode = sResult.Fields.Item("objectcode").ValueAsString;
				string[] dialects = m_DialectData.GetUsedDialect(districtCode);

				/* 총개수 계산 */
				int count=0;
				// First pass counts only dialects that have a non-zero symbol, so CalcSymbolPoint
				// knows how many glyphs share the district.
				foreach( string dialectWord in dialects)
				{
					/* 해당 방언 부호 얻어오기 */
					symbolCode = m_DialectData.GetSymbol(dialectWord, ref symbolColor);
					if( symbolCode != 0 )
						count++;					
				}
				
				int idx=0;
				/* 위치 계산 */
				foreach( string dialectWord in dialects)
				{
					// Reset before each lookup because GetSymbol reports the colour through a ref
					// argument.
					symbolColor = 0;
					/* 해당 방언 부호 얻어오기 */
					symbolCode = m_DialectData.GetSymbol(dialectWord, ref symbolColor);
					if( symbolCode != 0 )
					{
						// The value returned by GetSymbol is drawn as a character code, and symbolColor
						// supplies its colour.
						symbol = String.Format( "{0:c}",  Convert.ToChar(symbolCode));
						pg = (MapObjects2.Polygon)sResult.Fields.Item("shape").Value;
						p = pg.Centroid;
						axMap.FromMapPoint( p, ref x, ref y);
						CalcSymbolPoint(ref x, ref y, count, idx);

						// FromArgb(int) reads the value as 0xAARRGGBB, so the alpha comes from the
						// top byte of symbolColor.
						textBrush = new SolidBrush(System.Drawing.Color.FromArgb(symbolColor));

						graphics.DrawString(symbol, drawFont, textBrush, x,y);

						textBrush.Dispose();
						idx++;
					}
				}
				/* Moves to next shape */
				sResult.MoveNext();
			}

			drawFont.Dispose();

			/* Cleanup graphics object.*/
			graphics.Dispose();
			return;
		}

		/// <summary>
		/// Offsets a glyph from the centroid's screen position. A single glyph moves 8 units left.
		/// Several glyphs fill a two-column grid with spacing of 100 map units: with Distance 10,
		/// idx 0 sits at (x-10, y), idx 1 at (x+10, y), idx 2 at (x-10, y+20) and idx 3 at (x+10,
		/// y+20).
		/// </summary>
		private void CalcSymbolPoint( ref float x, ref float y, int count, int idx)
		{
			float Distance = axMap.FromMapDistance(100);

			switch( count )
			{
				case 1:
					x -= 8;
					y += 0;

					break;
				default:
					x -= Distance;
					x += Distance * (idx%2)*2;
					y += Distance *(idx/2)*2;
					break;
			}
			return;
		}
		#endregion
		private void DrawDistrictName( int hDC)
		{
			if( !_bViewDistrictName)
				return;
			MapLayer mlayer = (MapLayer)axMap.Layers.Item("A_District");	
			int spaceIndex;
			MapObjects2.Recordset sResult;
			MapObjects2.Point p;
			MapObjects2.Polygon pg;
			string name="";

			// One symbol object is shared by every district in the loop, so a name that matches
			// none of the tests below keeps the previous district's colour.
			gDistrictSym = new TextSymbolClass();

			try
			{
				/* 시도단위 TextSymbol */
				sResult = mlayer.SearchShape(axMap.Extent, SearchMethodConstants.moEdgeTouchOrAreaIntersect,"");   
				
				while( !sResult.EOF )
				{
					/*시또이름 */
					if(sResult.Fields.Item("Name") != null )
						name = sResult.Fields.Item("Name").ValueAsString;
					else
						name = "";

				
					/* 중점구하기 */
					pg = (MapObjects2.Polygon)sResult.Fields.Item("shape").Value;
					p = pg.Centroid;

					/* 색만 지정해서 출력 */
					if( name.IndexOf("자강도") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xbf, 0x5b, 0xf4));
					if( name.IndexOf("량강도") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("함경북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0x73, 0xa0));
					if( name.IndexOf("평양시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xff, 0x69, 0x6d));
					if( name.IndexOf("함경남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xff, 0x69, 0x6d));
					if( name.IndexOf("평안남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0x73, 0xa0));
					if( name.IndexOf("남포시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0x73, 0xa0));
					if( name.IndexOf("평안북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("황해남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("개성시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xff, 0x69, 0x6d));
					if( name.IndexOf("강원도(남)") >= 0)		gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("강원도(북)") >= 0)		gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xc5, 0x8c, 0xf8));
					if( name.IndexOf("경상북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0x73, 0xa0));
					if( name.IndexOf("라선시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("경상남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x50, 0x6c, 0xe0));
					if( name.IndexOf("대구시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x6f, 0x90, 0x60));
					if( name.IndexOf("부산시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x9f, 0xaf, 0x80));
					if( name.IndexOf("경기도") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0x73, 0xa0));
					if( name.IndexOf("전라남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("충청남도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0x80, 0xa0, 0x70));
					if( name.IndexOf("충청북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xc5, 0x8c, 0xf8));
					if( name.IndexOf("전라북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xff, 0x69, 0x6d));
					if( name.IndexOf("서울시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xa4, 0xb4, 0x84));
					if( name.IndexOf("인천시") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xb3, 0xb9, 0x8a));
					if( name.IndexOf("황해북도") >= 0)			gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0xc7, 0x8f));
					if( name.IndexOf("제주") >= 0)				gDistrictSym.Color = (uint)ColorTranslator.ToOle(Color.FromArgb(0xe0, 0xc7, 0x8f));

					/* drawfont size */
					spaceIndex = name.IndexOf(" ");
					{
						double width, height;
						width = pg.Extent.Width;
						height = pg.Extent.Height;
						/* 면적에 비례해서 출력하기- 작은 지역은 약간 작게 출력한다 */
						if( height * width < 600000)
							gDistrictSym.Height = m_zoomFactor < 0.2 ? 120 : 150;
						else
							gDistrictSym.Height = m_zoomFactor < 0.2 ? 150 : 180;
						
					}
					// When the name contains a space, only the part from the space onward is
					// drawn, with the leading space kept.
					if( spaceIndex < 0 )
						axMap.DrawText(name, p,gDistrictSym);
					else
						axMap.DrawText(name.Substring(spaceIndex),p, gDistrictSym);
					
					sResult.MoveNext();
				}
				return;
			}
			catch( Exception ex )
			{
				// Any failure while labelling is shown in a message box instead of propagating out
				// of the draw event.
				System.Windows.Forms.MessageBox.Show(ex.Message);
			}
		}
		private void axMap_AfterLayerDraw(object sender, AxMapObjects2._DMapEvents_AfterLayerDrawEvent e)
		{
			// Names and symbols are drawn only after layer 0 and only when zoomed in past the
			// switch threshold. Names are drawn before symbols, so the symbols appear on top.
			if( e.index == 0)
			{
				if(m_zoomFactor > m_SwitchZoomFactor)
					return;
				DrawDistrictName(e.hDC);
				DisplaySymbol(e.hDC);
			}
		}

		public string GetDistrictName(string DistrictCode, MapLayer ly)
		{
			// Single quotes are doubled so the code stays one string literal inside the search
			// expression, and null becomes an empty code.
			string code = DistrictCode == null ? "" : DistrictCode.Replace("'", "''");
			MapObjects2.Recordset sResult = ly.SearchExpression(" objectcode = '"+code+"'");
			if( !sResult.EOF)
			{
				// Returns the name field of the first match. An empty string means no record has
				// that objectcode.
				return sResult.Fields.Item("name").ValueAsString;
			}
			return "";
		}

		private void axMap_MouseMoveEvent(object sender, AxMapObjects2._DMapEvents_MouseMoveEvent e)
		{
			if( (ModifierKeys & Keys.Shift) != Keys.Shift && 
				(ModifierKeys & Keys.Control) != Keys.Control)
			{
				// Reassigning the current tool runs the ToolStatus setter again, which restores
				// the tool cursor after a Shift or Ctrl key cursor.
				ToolStatus = m_toolStatus;
			}
			OnMouseMove(sender, e);
		}
	}
}

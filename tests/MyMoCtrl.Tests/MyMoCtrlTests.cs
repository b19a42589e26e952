/*
 * Integration tests that drive MyMoCtrl on a real shown form, with a MapObjects2 district layer
 * loaded from the mapdata folder beside the test binary. The constructor builds the form, connects
 * and adds the layer, and Dispose closes the form, so each test gets a fresh form and control.
 * Mouse handling is reached by calling Control.OnMouseUp on the inner axMap through reflection.
 * Map points and pixels are converted with ToMapPoint and FromMapPoint. Parallel runs are turned
 * off because every test shows a form of its own.
 */
using System;
using System.Collections;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using DialectDBEngine;
using MapObjects2;
using Xunit;
using Ctrl = MyMoCtrl.MyMoCtrl;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace MyMoCtrl.Tests
{
    /// <summary>
    /// MyMoCtrl as DMap uses it: on a shown form, with the district layer added the way
    /// frmMainChild.ShapeDataOpen adds it.
    /// </summary>
    public class MyMoCtrlTests : IDisposable
    {
        readonly Form form = new Form { ClientSize = new Size(400, 400) };
        readonly Ctrl map = new Ctrl { Dock = DockStyle.Fill };
        readonly MapLayer districts = new MapLayer();

        // Else the first control made on xunit's thread installs WinForms' synchronization context
        // there, and xunit's continuations wait for a message loop that never runs.
        static MyMoCtrlTests() => WindowsFormsSynchronizationContext.AutoInstall = false;

        /// <summary>
        /// Showing the form and pumping its messages gives the map control a window and a size
        /// before any layer is added. The assert stops every test at once if the data cannot be
        /// opened.
        /// </summary>
        public MyMoCtrlTests()
        {
            form.Controls.Add(map);
            form.Show();
            Application.DoEvents();
            var ds = new DataConnection();
            ds.Database = Application.StartupPath + "\\mapdata";
            Assert.True(ds.Connect());
            districts.GeoDataset = ds.FindGeoDataset("A_District");
            districts.Symbol.Color = 0xE6FEFC;
            districts.Symbol.OutlineColor = 0xBEAA96;
            map.axMap.Layers.Add(districts);
        }

        public void Dispose() => form.Dispose();

        /// <summary>
        /// Finds one district by its objectcode and takes the centroid of its shape, giving a map
        /// point to zoom about or click on.
        /// </summary>
        MapObjects2.Point Centroid(string code) =>
            ((Polygon)districts.SearchExpression("objectcode = '" + code + "'").Fields.Item("shape").Value).Centroid;

        [Fact]
        public void ZoomMapAboutAPointCentresTheScaledFullExtentThereAndRefusesViewsNarrowerThanMinWidth()
        {
            var at = Centroid("2101");
            // A factor of 0.3 centres the view on the point; the width is only checked as a lower
            // bound, with 1e-6 of slack.
            Assert.True(map.ZoomMap(0.3, at));
            Assert.Equal(0.3, map.ZoomFactor);
            Assert.Equal(at.X, map.axMap.Extent.Center.X, 6);
            Assert.Equal(at.Y, map.axMap.Extent.Center.Y, 6);
            Assert.True(map.axMap.Extent.Width >= 0.3 * map.axMap.FullExtent.Width - 1e-6);

            // This factor scales the full extent to 1000 map units, which the control refuses as
            // too narrow. So false comes back and the earlier factor 0.3 stays.
            Assert.False(map.ZoomMap(1000 / map.axMap.FullExtent.Width, at));
            Assert.Equal(0.3, map.ZoomFactor);
            // Factors above one are accepted by this overload, unlike the pixel overload below.
            Assert.True(map.ZoomMap(1.5, at));
        }

        [Fact]
        public void ZoomMapAtAPixelCentresOnThatPointAndRefusesFactorsOfOneOrMore()
        {
            // The map point under pixel (100, 300) is taken before zooming, since the extent
            // changes afterwards.
            var before = map.axMap.ToMapPoint(100, 300);
            Assert.True(map.ZoomMap(0.5, 100, 300));
            Assert.Equal(before.X, map.axMap.Extent.Center.X, 6);
            Assert.Equal(before.Y, map.axMap.Extent.Center.Y, 6);

            // The pixel overload rejects both 1 and 0, and a rejected call leaves ZoomFactor at
            // the 0.5 just set.
            Assert.False(map.ZoomMap(1, 100, 300));
            Assert.False(map.ZoomMap(0, 100, 300));
            Assert.Equal(0.5, map.ZoomFactor);
        }

        [Fact]
        public void AZoomInToolClickOnAFreshControlZoomsInFromTheFullExtent()
        {
            // With tool 1 a left click zooms in; on a fresh control such a click sets a factor of
            // 0.8.
            map.ToolStatus = 1;
            double before = map.axMap.Extent.Width;
            // OnMouseUp is protected, so reflection raises the mouse-up event on axMap as a real
            // click would.
            typeof(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(map.axMap, new object[] { new MouseEventArgs(MouseButtons.Left, 1, 200, 200, 0) });

            Assert.Equal(0.8, map.ZoomFactor, 6);
            Assert.True(map.axMap.Extent.Width < before);
        }

        [Fact]
        public void ToolStatusOutsideZeroToFourBecomesZeroAndThePointerFollows()
        {
            // Tools 3 and 4 each set their own pointer; 7 is out of range, so the tool falls back
            // to 0 with the arrow pointer.
            map.ToolStatus = 3;
            Assert.Equal(MousePointerConstants.moPan, map.axMap.MousePointer);
            map.ToolStatus = 4;
            Assert.Equal(MousePointerConstants.moCross, map.axMap.MousePointer);
            map.ToolStatus = 7;
            Assert.Equal(0, map.ToolStatus);
            Assert.Equal(MousePointerConstants.moArrow, map.axMap.MousePointer);
        }

        [Fact]
        public void ZoomFactorKeepsOnlyValuesFromZeroToOne()
        {
            // Out-of-range values are ignored rather than clamped, so after 1.5 and -0.1 the value
            // is still 0.25, while 1 itself is allowed.
            map.ZoomFactor = 0.25;
            map.ZoomFactor = 1.5;
            map.ZoomFactor = -0.1;
            Assert.Equal(0.25, map.ZoomFactor);
            map.ZoomFactor = 1;
            Assert.Equal(1, map.ZoomFactor);
        }

        [Fact]
        public void GetDistrictNameFindsTheNameOfACodeAndEmptyForNone()
        {
            Assert.Equal("함경북도 청진시", map.GetDistrictName("2101", districts));
            Assert.Equal("", map.GetDistrictName("9999", districts));
            // A code containing a quote finds nothing and gives the empty name instead of failing.
            Assert.Equal("", map.GetDistrictName("21'01", districts));
        }

        /// <summary>
        /// Builds a block with one dialect word used in one district, drawn as the character A in
        /// red so its pixels stand out in an exported image.
        /// </summary>
        static DIALECT_MAP_BLOCK Dialect(string word, string code) => new DIALECT_MAP_BLOCK
        {
            StandardWord = "옥수수",
            DialectWords = new ArrayList
            {
                new DIALECT_INFO { DialectWord = word, SnapSymbol = 'A', SymbolColor = Color.Red.ToArgb(), DistrictCodes = new ArrayList { code }, SupInfoPaths = new ArrayList() },
            },
        };

        [Fact]
        public void ASelectToolClickOnADistrictReportsItsNameCodeAndDialects()
        {
            // Zooming in first makes the district large on screen, so the pixel under its centroid
            // falls inside it.
            map.ZoomMap(0.35, Centroid("2101"));
            map.DialectData = Dialect("강냉이", "2101");
            string[] got = null;
            // The handler records the name, the code and the dialect words joined by commas, for
            // one comparison below.
            map.SelectedDistrict += (dialects, name, code) => got = new[] { name, code, string.Join(",", dialects) };
            float x = 0, y = 0;
            map.axMap.FromMapPoint(Centroid("2101"), ref x, ref y);

            typeof(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(map.axMap, new object[] { new MouseEventArgs(MouseButtons.Left, 1, (int)x, (int)y, 0) });

            Assert.Equal(new[] { "함경북도 청진시", "2101", "강냉이" }, got);
        }

        /// <summary>
        /// Draws the current map into a 300x300 bitmap through the device context of a Graphics.
        /// The context is released before the bitmap is returned.
        /// </summary>
        static Bitmap Export(Ctrl map)
        {
            var image = new Bitmap(300, 300);
            using (var g = Graphics.FromImage(image))
            {
                IntPtr hdc = g.GetHdc();
                map.axMap.OutputMap(hdc.ToInt32());
                g.ReleaseHdc(hdc);
            }
            return image;
        }

        [Fact]
        public void AfterTheLastLayerTheDialectSymbolsOfEachDistrictAreDrawn()
        {
            // The two exports differ only in whether the dialect's district is on the map. No
            // district has code 9999 while 2101 is in view, so changed and strongly red pixels
            // come from the symbols drawn after the last layer.
            map.ZoomMap(0.1, Centroid("2101"));
            map.DialectData = Dialect("강냉이", "9999");
            var without = Export(map);
            map.DialectData = Dialect("강냉이", "2101");
            var with = Export(map);

            int red = 0, changed = 0;
            for (int x = 0; x < with.Width; x++)
                for (int y = 0; y < with.Height; y++)
                {
                    var c = with.GetPixel(x, y);
                    if (c != without.GetPixel(x, y)) changed++;
                    // A pixel counts as red when R is above 200 and both G and B are below 80,
                    // which fits the red symbol and not the light layer fill.
                    if (c.R > 200 && c.G < 80 && c.B < 80) red++;
                }
            Assert.True(changed > 0 && red > 0, $"changed {changed}, red {red}");
        }
    }
}

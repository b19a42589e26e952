namespace MyMoCtrl
{
	/// <summary>
	/// The map tools, as MyMoCtrl.ToolStatus numbers them.
	/// </summary>
	public enum ToolTypeConstants
	{
		toolSelect = 0,
		toolZoomIn = 1,
		toolZoomOut = 2,
		toolPan = 3,
		toolZoomRect = 4
	}
}

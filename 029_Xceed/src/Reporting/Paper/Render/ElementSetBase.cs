/*
 * Abstract intermediate base that forwards both constructor forms to SetBase.
 */
namespace Xceed.Reporting.Paper.Render
{
	internal abstract class ElementSetBase : SetBase
	{
		#region Constructors

		public ElementSetBase()
		{
		}

		public ElementSetBase( RendererCollection renderingRendererList )
			: base( renderingRendererList )
		{
		}

		#endregion
	}
}

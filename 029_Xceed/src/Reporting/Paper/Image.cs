using System;
using System.Drawing;
using System.ComponentModel;

namespace Xceed.Reporting.Paper
{
    /// <summary>
    /// Image represents a graphic image element that can be added to a Section.
    /// </summary>
    /// <threadsafety static="false" instance="false"></threadsafety>
	[DefaultRenderer(typeof(Xceed.Reporting.Paper.Render.ImageRenderer))]
    internal class Image : Element
    {
        // Create a new Image from a image file.
        /// <summary>
        /// Image creates an instance of Image from the given filename.
        /// </summary>
        /// <param name="filename"></param>
        public Image
        (
            string filename
            )
        {
            // Image.FromFile keeps the file open for as long as the returned image lives, so the
            // file cannot be replaced or deleted while this element holds it.
            System.Drawing.Image image = System.Drawing.Image.FromFile( filename );
            // The same sizing mode goes to both axes; only this path records the filename, which
            // the Filename property reports back.
            this.Initialize( image, ImageSizing.Default, ImageSizing.Default, filename );
            return;
        }

        /// <summary>
        /// Image creates an instance of Image from the given filename using the
        /// given sizing mode.
        /// </summary>
        /// <param name="filename"></param>
        /// <param name="sizing"></param>
        public Image
            (
            string filename,
            ImageSizing sizing
            )
        {
            System.Drawing.Image image = System.Drawing.Image.FromFile( filename );
            // Both axes get the one sizing mode given; set SizingX or SizingY afterwards to make
            // them differ.
            this.Initialize( image, sizing, sizing, filename );
            return;
        }

        // Create a new Image from an ordinary System.Drawing.Image.
        /// <summary>
        /// Image creates an instance of Image from an existing System.Drawing.Image
        /// instance.
        /// </summary>
        /// <param name="image"></param>
        public Image
        (
            System.Drawing.Image image
        )
        {
            // No filename is known for an image passed in directly, so Filename ends up as an
            // empty string rather than null.
            this.Initialize( image, ImageSizing.Default, ImageSizing.Default, null );
            return;
        }

        /// <summary>
        /// Image creates an instance of Image from an existing System.Drawing.Image
        /// instance using the given sizing mode.
        /// </summary>
        /// <param name="image"></param>
        /// <param name="sizing"></param>
        public Image
            (
            System.Drawing.Image image,
            ImageSizing sizing
            )
        {
            this.Initialize( image, sizing, sizing, null );
            return;
        }

        // Create a new Image from a named resource.
        /// <summary>
        /// Image creates an instance of Image from a named resource contained
        /// within an application.
        /// </summary>
        /// <param name="type"></param>
        /// <param name="resource"></param>
        public Image
        (
            Type type,
            string resource
        )
        {
            // The Bitmap constructor loads the named manifest resource from the assembly that
            // holds the given type, and throws if no such resource is found there.
            System.Drawing.Bitmap bitmap = new Bitmap( type, resource );
            this.Initialize( bitmap, ImageSizing.Default, ImageSizing.Default, null );
            return;
        }

        /// <summary>
        /// Same as the resource constructor above, but applies one sizing mode to both axes.
        /// </summary>
        public Image
        (
            Type type,
            string resource,
            ImageSizing sizing
            )
        {
            // Load the image and set the default attributes.
            System.Drawing.Bitmap bitmap = new Bitmap( type, resource );
            this.Initialize( bitmap, sizing, sizing, null );
            return;
        }


        // Initialize() sets up an image using the given information.
        private void Initialize( System.Drawing.Image image, ImageSizing sizingX, ImageSizing sizingY, string filename )
        {
            // Filename is normalised here so readers of the Filename property never see null after
            // construction.
            if ( filename == null )
            {
                filename = String.Empty;
            }

            this.FilenameInternal = filename;

            this.ImageInternal = image;

            // SizingX, SizingY and WrapMode are packed into the inherited Flags word, so they must
            // be set through their properties to keep the other bits intact.
            this.SizingX = sizingX;
            this.SizingY = sizingY;
            // A fresh ImageAttributes is created per element, so the Attributes property is never
            // null after construction unless it is later set to null.
            this.AttributesInternal = new System.Drawing.Imaging.ImageAttributes();
            // Clamp is the default so the image is drawn once and not tiled unless WrapMode is
            // changed.
            this.WrapMode = System.Drawing.Drawing2D.WrapMode.Clamp;
            this.AutoOffsetInternal = ContentAlignment.TopLeft;
            this.OffsetInternal = PointF.Empty;
            this.AlignmentInternal = ContentAlignment.TopLeft;

            // Every expression schedule starts at EveryPage, matching the DefaultValue attributes
            // on the schedule properties.
            this.ImageExpressionScheduleInternal = ExpressionSchedule.EveryPage;
            this.SizingExpressionScheduleInternal = ExpressionSchedule.EveryPage;
            this.AlignmentExpressionScheduleInternal = ExpressionSchedule.EveryPage;
            this.FilenameExpressionScheduleInternal = ExpressionSchedule.EveryPage;
            this.PreserveAspectRatioExpressionScheduleInternal = ExpressionSchedule.EveryPage;

            return;

        }

        /// <summary>
        /// SystemImage is the actual System.Drawing.Image instance that the
        /// image element represents.
        /// </summary>
        /// <remarks>
        /// If you initialize the element without supplying a valid image,
        /// nothing will be visible in the report, as there is no image to
        /// render.
        /// </remarks>
        public System.Drawing.Image SystemImage
        {
            get
            {
                return this.ImageInternal;
            }
            set
            {
                this.ImageInternal = value;
            }
        }

        /// <summary>
        /// ImageExpression is the expression that sets the image to be displayed.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public ImageExpression ImageExpression
        {
            get
            {
                return this.ImageExpressionInternal;
            }
            set
            {
                this.ImageExpressionInternal = value;
            }
        }

        /// <summary>
        /// ImageExpressionSchedule indicates when the value of ImageExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule ImageExpressionSchedule
        {
            get
            {
                return this.ImageExpressionScheduleInternal;
            }
            set
            {
                this.ImageExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// SizingX is the sizing mode the image is to use when determining the
        /// size of the image.
        /// </summary>
        public ImageSizing SizingX
        {
            get
            {
                // Two bits starting at bit 9 hold the mode, so only values 0 to 3 survive a round
                // trip; larger values are cut to their low two bits.
                return ( ImageSizing )( ( Flags & ( int ) FlagMasks.SizingX ) >> ( int ) FlagBits.SizingX );
            }
            set
            {
                // The old bits are cleared first so that OR-ing in the new value cannot leave
                // stale bits set.
                Flags &= ~( int ) FlagMasks.SizingX;
                // The final mask stops an out-of-range value from spilling into the SizingY bits
                // at 11 and 12.
                Flags |= ( ( int )value << ( int ) FlagBits.SizingX ) & ( int ) FlagMasks.SizingX;
            }
        }

        /// <summary>
        /// SizingXExpression is the expression that is used to determine the
        /// value of the SizingX property.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public ImageSizingExpression SizingXExpression
        {
            get
            {
                return this.SizingXExpressionInternal;
            }
            set
            {
                this.SizingXExpressionInternal = value;
            }
        }

        /// <summary>
        /// SizingXExpressionSchedule indicates when the value of SizingXExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule SizingXExpressionSchedule
        {
            get
            {
                return this.SizingXExpressionScheduleInternal;
            }
            set
            {
                this.SizingXExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// SizingY is the sizing mode the image is to use when determining the
        /// vertical size of the image.
        /// </summary>
        public ImageSizing SizingY
        {
            get
            {
                // Two bits starting at bit 11 hold the vertical mode; like SizingX, only values 0
                // to 3 fit.
                return ( ImageSizing )( ( Flags & ( int ) FlagMasks.SizingY ) >> ( int ) FlagBits.SizingY );
            }
            set
            {
                Flags &= ~( int ) FlagMasks.SizingY;
                Flags |= ( ( int )value << ( int ) FlagBits.SizingY ) & ( int ) FlagMasks.SizingY;
            }
        }

        /// <summary>
        /// SizingYExpression is the expression that is used to determine the
        /// value of the SizingY property.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public ImageSizingExpression SizingYExpression
        {
            get
            {
                return this.SizingYExpressionInternal;
            }
            set
            {
                this.SizingYExpressionInternal = value;
            }
        }

        /// <summary>
        /// SizingYExpressionSchedule indicates when the value of SizingYExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule SizingYExpressionSchedule
        {
            get
            {
                return this.SizingYExpressionScheduleInternal;
            }
            set
            {
                this.SizingYExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// Sizing is a write-only property that sets the sizing mode for both the
        /// X and Y dimensions.
        /// </summary>
        public ImageSizing Sizing
        {
            // Write-only: there is no single combined value to read back, since the two axes can
            // differ.
            set
            {
                this.SizingX = value;
                this.SizingY = value;
            }
        }

        /// <summary>
        /// SizingExpression is the expression that is used to determine the sizing
        /// mode of the image for both the X and Y dimensions.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public ImageSizingExpression SizingExpression
        {
            get
            {
                return this.SizingExpressionInternal;
            }
            set
            {
                this.SizingExpressionInternal = value;
            }
        }

        /// <summary>
        /// SizingExpressionSchedule indicates when the value of SizingExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule SizingExpressionSchedule
        {
            get
            {
                return this.SizingExpressionScheduleInternal;
            }
            set
            {
                this.SizingExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// Attributes is an (optional) ImageAttributes object containing per-image
        /// settings.
        /// </summary>
        /// <remarks>
        /// If no ImageAttributes object is supplied, an default one will be created.
        /// Access of the ImageAttributes is typically via code.
        /// </remarks>
        public System.Drawing.Imaging.ImageAttributes Attributes
        {
            get
            {
                return this.AttributesInternal;
            }
            set
            {
                this.AttributesInternal = value;
            }
        }

        /// <summary>
        /// WrapMode specifies how an image is repeated in the element's
        /// space, when tiling is needed.
        /// </summary>
        [System.ComponentModel.DefaultValue(typeof(System.Drawing.Drawing2D.WrapMode), "Clamp")]
        public System.Drawing.Drawing2D.WrapMode WrapMode
        {
            get
            {
                // Three bits from bit 13 hold the mode, so values 0 to 7 fit; every WrapMode value
                // lies in that range.
                return ( System.Drawing.Drawing2D.WrapMode )( ( Flags & ( int ) FlagMasks.WrapMode ) >> ( int ) FlagBits.WrapMode );
            }
            set
            {
                Flags &= ~( int ) FlagMasks.WrapMode;
                // Masking keeps the value out of the PreserveAspectRatio bit at 16.
                Flags |= ( ( ( int )value ) << ( int ) FlagBits.WrapMode ) & ( int ) FlagMasks.WrapMode;
            }
        }

        /// <summary>
        /// AutoOffset indicates how the image should be automatically aligned.
        /// </summary>
        [System.ComponentModel.DefaultValue(typeof(System.Drawing.ContentAlignment), "TopLeft")]
        public ContentAlignment AutoOffset
        {
            get
            {
                return this.AutoOffsetInternal;
            }
            set
            {
                this.AutoOffsetInternal = value;
            }
        }

        /// <summary>
        /// Offset is an additional location used for translating the source
        /// image bounds before rendering.
        /// </summary>
        public PointF Offset
        {
            get
            {
                return this.OffsetInternal;
            }
            set
            {
                this.OffsetInternal = value;
            }
        }

        /// <summary>
        /// Alignment specifies how the image is aligned within the element's
        /// space.
        /// </summary>
        [System.ComponentModel.DefaultValue(typeof(System.Drawing.ContentAlignment), "TopLeft")]
        public ContentAlignment Alignment
        {
            get
            {
                return this.AlignmentInternal;
            }
            set
            {
                this.AlignmentInternal = value;
            }
        }

        /// <summary>
        /// AlignmentExpression is an expression that resolves to the alignment used by the image
        /// within its space.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public ContentAlignmentExpression AlignmentExpression
        {
            get
            {
                return this.AlignmentExpressionInternal;
            }
            set
            {
                this.AlignmentExpressionInternal = value;
            }
        }

        /// <summary>
        /// AlignmentExpressionSchedule indicates when the value of AlignmentExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule AlignmentExpressionSchedule
        {
            get
            {
                return this.AlignmentExpressionScheduleInternal;
            }
            set
            {
                this.AlignmentExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// PreserveAspectRatio determines if the image will keep its aspect ratio when rendered in its
        /// space.
        /// </summary>
        [System.ComponentModel.DefaultValue(false)]
        public bool PreserveAspectRatio
        {
            get
            {
                // One bit at position 16; the bit is not set during Initialize, so the value
                // starts as false unless Flags already held it.
                return ( this.Flags & ( int ) FlagMasks.PreserveAspectRatio ) != 0;
            }
            set
            {
                if ( value != false )
                {
                    this.Flags |= ( int ) FlagMasks.PreserveAspectRatio;
                }
                else
                {
                    this.Flags &= ~( int ) FlagMasks.PreserveAspectRatio;
                }
            }
        }

        /// <summary>
        /// PreserveAspectRatioExpression is an expression that computes the
        /// preserve-aspect-ratio flag.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public BooleanExpression PreserveAspectRatioExpression
        {
            get
            {
                return this.PreserveAspectRatioExpressionInternal;
            }
            set
            {
                this.PreserveAspectRatioExpressionInternal = value;
            }
        }

        /// <summary>
        /// PreserveAspectRatioExpressionSchedule indicates when the value of PreserveAspectRatioExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule PreserveAspectRatioExpressionSchedule
        {
            get
            {
                return this.PreserveAspectRatioExpressionScheduleInternal;
            }
            set
            {
                this.PreserveAspectRatioExpressionScheduleInternal = value;
            }
        }

        /// <summary>
        /// Filename is the filename that was used when the image was loaded.
        /// </summary>
        /// <remarks>
        /// Provided for informational purposes only.
        /// </remarks>
        public string Filename
        {
            get
            {
                return this.FilenameInternal;
            }
            set
            {
                this.FilenameInternal = value;
            }
        }

        /// <summary>
        /// FilenameExpression is an expression that resolves to the string
        /// used to load the image.
        /// </summary>
        [System.ComponentModel.DefaultValue((string)null)]
        public StringExpression FilenameExpression
        {
            get
            {
                return this.FilenameExpressionInternal;
            }
            set
            {
                this.FilenameExpressionInternal = value;
            }
        }

        /// <summary>
        /// FilenameExpressionSchedule indicates when the value of FilenameExpression
        /// should be evaluated.
        /// </summary>
        [System.ComponentModel.DefaultValue(ExpressionSchedule.EveryPage)]
        public ExpressionSchedule FilenameExpressionSchedule
        {
            get
            {
                return this.FilenameExpressionScheduleInternal;
            }
            set
            {
                this.FilenameExpressionScheduleInternal = value;
            }
        }

        #region Protected Section

        // Protected

        /// <summary>
        /// Dispose frees any resources allocated to this element.
        /// </summary>
        protected override void Dispose(bool disposeManagedResources)
        {
            // Nothing held here is released in this override; the image and ImageAttributes stay
            // alive until disposed elsewhere.
            base.Dispose( disposeManagedResources );
			return;
        }

        #endregion

        #region Private Section

        #region Protected fields

        protected System.Drawing.Image ImageInternal;
        protected ImageExpression ImageExpressionInternal;
        protected ExpressionSchedule ImageExpressionScheduleInternal;

        protected ImageSizingExpression SizingXExpressionInternal;
        protected ExpressionSchedule SizingXExpressionScheduleInternal;
        protected ImageSizingExpression SizingYExpressionInternal;
        protected ExpressionSchedule SizingYExpressionScheduleInternal;
        protected ImageSizingExpression SizingExpressionInternal;
        protected ExpressionSchedule SizingExpressionScheduleInternal;

        protected System.Drawing.Imaging.ImageAttributes AttributesInternal;

        protected System.Drawing.ContentAlignment AutoOffsetInternal;
        protected PointF OffsetInternal;
        protected ContentAlignment AlignmentInternal;
        protected ContentAlignmentExpression AlignmentExpressionInternal;
        protected ExpressionSchedule AlignmentExpressionScheduleInternal;

        protected BooleanExpression PreserveAspectRatioExpressionInternal;
        protected ExpressionSchedule PreserveAspectRatioExpressionScheduleInternal;

        protected string FilenameInternal;
        protected StringExpression FilenameExpressionInternal;
        protected ExpressionSchedule FilenameExpressionScheduleInternal;

        #endregion

        #region FlagsInternal

        /// <summary>
        /// Bits below 9 are left free for the base Element's own use of Flags; each field's start
        /// bit must sit past the end of the one before it.
        /// </summary>
        private enum FlagBits
        {
            SizingX = 9,
            SizingY = 11,
            WrapMode = 13,
            PreserveAspectRatio = 16 // 1 bit
        }

        [Flags]
        private enum FlagMasks
        {
            /// <summary>
            /// For example, SizingX covers 3 &lt;&lt; 9 = 0x600 (bits 9 and 10), and SizingY covers
            /// 3 &lt;&lt; 11 = 0x1800 (bits 11 and 12).
            /// </summary>
            SizingX = ( 3 << ( int ) FlagBits.SizingX ),
            SizingY = ( 3 << ( int ) FlagBits.SizingY ),
            /// <summary>
            /// 7 &lt;&lt; 13 = 0xE000 covers bits 13 to 15, and PreserveAspectRatio is 1 &lt;&lt;
            /// 16 = 0x10000, so no two masks overlap.
            /// </summary>
            WrapMode = ( 7 << ( int ) FlagBits.WrapMode ),
            PreserveAspectRatio = ( 1 << ( int ) FlagBits.PreserveAspectRatio )
        }

        #endregion

        #endregion
    }
}

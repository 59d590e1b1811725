/*
 * Keeps a mutable width and height, plus the constructor's values as defaults, so each dimension
 * can be set, compared with its default, or restored.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
namespace Telsano.PrintPreview
{
    [global::System.Serializable]
    public sealed class AwPaperSizeF
    {
        private float _defaultWidth;
        private float _defaultHeight;

        /// <summary>
        /// SizeF is a struct in a non-readonly field, so the setters change its Width and Height in
        /// place.
        /// </summary>
        private SizeF _sizeF = new SizeF(0, 0);

        public AwPaperSizeF(float width, float height)
        {
            this._sizeF.Width = width;
            this._sizeF.Height = height;
            // Defaults are captured only here; the setters never change them.
            this._defaultWidth = width;
            this._defaultHeight = height;
        }

        public float GetWidth()
        {
            return this._sizeF.Width;
        }

        public void SetWidth(float value)
        {
            this._sizeF.Width = value;
        }

        public float GetHeight()
        {
            return this._sizeF.Height;
        }

        public void SetHeight(float value)
        {
            this._sizeF.Height = value;
        }


        private bool ShouldSerializeWidth()
        {
            // A change to either dimension counts, so for a size built as 8.5 by 11, SetHeight(14)
            // makes this return true as well.
            return (this._sizeF.Width != this._defaultWidth) || (this._sizeF.Height != this._defaultHeight);
        }

        private void ResetWidth()
        {
            // Restores the default width and keeps the current height.
            this._sizeF = new SizeF(this._defaultWidth, this._sizeF.Height);
        }

        private bool ShouldSerializeHeight()
        {
            return (this._sizeF.Width != this._defaultWidth) || (this._sizeF.Height != this._defaultHeight);
        }

        private void ResetHeight()
        {
            this._sizeF = new SizeF(this._sizeF.Width, this._defaultHeight);
        }
    }
}

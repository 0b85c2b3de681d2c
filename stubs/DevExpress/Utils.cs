// Plain replacement of the DevExpress utility types the add-in uses (image collections, super tool tips,
// shared enums, look and feel, skins), built on Windows Forms and System.Drawing.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.Utils
{
    public enum DefaultBoolean
    {
        Default,
        True,
        False
    }

    public enum Locations
    {
        Default,
        Top,
        Left
    }

    public enum GroupElementLocation
    {
        Default,
        AfterText
    }

    /// <summary>A list of images of one size. Images named through Images.SetKeyName that have no
    /// picture yet get a blank placeholder of ImageSize.</summary>
    public class ImageCollection : Component, ISupportInitialize
    {
        private Size imageSize = new Size(16, 16);

        public ImageCollection()
        {
            Images = new ImageCollectionImages(this);
        }

        public ImageCollection(IContainer container) : this()
        {
            if (container != null) container.Add(this);
        }

        public Size ImageSize
        {
            get { return imageSize; }
            set { imageSize = value; }
        }

        public ImageCollectionImages Images { get; private set; }

        /// <summary>The images as a stream object. Setting Nothing (missing resource data) keeps the
        /// collection as it is; a streamer taken from another collection copies its images.</summary>
        public ImageCollectionStreamer ImageStream
        {
            get { return new ImageCollectionStreamer(this); }
            set
            {
                if (value == null || value.Collection == null || value.Collection == this) return;
                Images.Clear();
                foreach (var image in value.Collection.Images.ToArray()) Images.Add(image);
            }
        }

        public void BeginInit() { }

        public void EndInit() { }
    }

    /// <summary>The images of an ImageCollection, each with an optional key name.</summary>
    public class ImageCollectionImages
    {
        private readonly ImageCollection owner;
        private readonly List<Image> images = new List<Image>();
        private readonly List<string> keys = new List<string>();

        internal ImageCollectionImages(ImageCollection owner)
        {
            this.owner = owner;
        }

        public int Count
        {
            get { return images.Count; }
        }

        public Image this[int index]
        {
            get { return images[index]; }
        }

        public void Add(Image image)
        {
            images.Add(image);
            keys.Add(string.Empty);
        }

        public void Clear()
        {
            images.Clear();
            keys.Clear();
        }

        /// <summary>Names the image at index; missing images up to index become blank placeholders.</summary>
        public void SetKeyName(int index, string name)
        {
            if (index < 0) throw new ArgumentOutOfRangeException("index");
            while (images.Count <= index)
            {
                var size = owner.ImageSize;
                Add(new Bitmap(Math.Max(1, size.Width), Math.Max(1, size.Height)));
            }
            keys[index] = name ?? string.Empty;
        }

        internal Image[] ToArray()
        {
            return images.ToArray();
        }
    }

    /// <summary>Carries the images of an ImageCollection (the designer assigns it from the form's
    /// resources; a missing resource gives Nothing, which the collection accepts).</summary>
    [Serializable]
    public class ImageCollectionStreamer
    {
        [NonSerialized]
        private readonly ImageCollection collection;

        public ImageCollectionStreamer(ImageCollection collection)
        {
            this.collection = collection;
        }

        internal ImageCollection Collection
        {
            get { return collection; }
        }
    }

    public abstract class BaseToolTipItem
    {
        public string Text { get; set; }
    }

    public class ToolTipItem : BaseToolTipItem
    {
        public int LeftIndent { get; set; }
    }

    public class ToolTipTitleItem : BaseToolTipItem
    {
    }

    /// <summary>A tool tip made of a title and text items (kept, not shown).</summary>
    public class SuperToolTip
    {
        public SuperToolTip()
        {
            Items = new Collection<BaseToolTipItem>();
        }

        public Collection<BaseToolTipItem> Items { get; private set; }
    }
}

namespace DevExpress.LookAndFeel
{
    /// <summary>Look-and-feel settings; accepted and stored, no effect on drawing.</summary>
    public class UserLookAndFeel
    {
        public string SkinName { get; set; }
    }

    public class DefaultLookAndFeel : System.ComponentModel.Component
    {
        public DefaultLookAndFeel()
        {
            LookAndFeel = new UserLookAndFeel();
        }

        public UserLookAndFeel LookAndFeel { get; private set; }
    }
}

namespace DevExpress.Skins
{
    /// <summary>Skins are not drawn; enabling them is accepted and does nothing.</summary>
    public static class SkinManager
    {
        public static void EnableFormSkins() { }
    }
}

namespace DevExpress.Data
{
    public enum ColumnSortOrder
    {
        None,
        Ascending,
        Descending
    }
}

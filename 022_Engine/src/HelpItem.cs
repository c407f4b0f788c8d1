/*
 * Holds one help entry as a title, a description and an image name, and does nothing beyond
 * storing them.
 */
using System.Xml.Schema;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;

namespace Engine
{
    public class HelpItem
    {
        /// <summary>
        /// Title
        /// </summary>
        public string Title
        {
            get { return m_title; }
            set { m_title = value; }
        }
        private string m_title;

        /// <summary>
        /// Description
        /// </summary>
        public string Description
        {
            get { return m_description; }
            set { m_description = value; }
        }
        private string m_description;

        /// <summary>
        /// Image name
        /// </summary>
        public string ImageName
        {
            get { return m_imageName; }
            set { m_imageName = value; }
        }
        private string m_imageName;

        /// <summary>
        /// Assigns through the properties. The parameterless constructor below leaves all three
        /// strings null, so callers set them afterwards.
        /// </summary>
        public HelpItem(string title, string description, string imageName = null)
        {
            Title = title;
            Description = description;
            ImageName = imageName;
        }

        public HelpItem()
        {
        }
    }
}

/*
 * Loads subtitle-sync settings from an XML config file beside the executable: a direction flag, a
 * backup flag, a sync amount and a default folder. readXML first resets the flags and amount, then
 * reads each key through ConfigFileHelper and stores it in the matching property. A missing file
 * or folder only shows a message box, while any exception during reading is rethrown. Until
 * readXML runs, the properties hold false, zero and null.
 */
using System;
using System.Windows.Forms;
using System.IO;
using XmlHelper;

namespace Subtitle.Sync
{
    class XML_Helper
    {
        private bool increaseDecrease = false;
        private bool backupBeforeSync = false;
        private int syncValue = 0;
        private string defFolder;

        public string defaultFolder
        {
            get { return defFolder; }
            set { defFolder = value; }
        }
        public bool increaseDec
        {
            get { return increaseDecrease; }
            set { increaseDecrease = value; }
        }
        public bool backupFile
        {
            get { return backupBeforeSync; }
            set { backupBeforeSync = value; }
        }
        public int syncVal
        {
            get { return syncValue; }
            set { syncValue = value; }
        }

        public  void readXML()
        {
            string xmlFile = Application.StartupPath + "\\Subtitle.Sync.Config.XML";
            // These resets mean a missing file leaves false, false and zero; defaultFolder is not
            // reset and keeps any earlier value.
            backupFile = false;
            syncVal = 0;
            increaseDec = false;

            if (false == (File.Exists(xmlFile)))
            {
                MessageBox.Show("File Subtitle.Sync.Config.XML not Exist!!!","Subtitle Synchronization");
            }
            else
            {

                ConfigFileHelper h = new ConfigFileHelper(xmlFile);

                try
                {
                    increaseDec = Convert.ToBoolean(h.GetAppSetting("INCREASE"));
                    backupFile = Convert.ToBoolean(h.GetAppSetting("BACKUP_FILE_BEFORE_SYNC"));
                    // Convert.ToInt16 limits the setting to -32768..32767 before it widens to int,
                    // so "150" gives 150 and "40000" throws, which is caught below.
                    syncVal = Convert.ToInt16(h.GetAppSetting("SYNC_VALUE"));
                    defaultFolder = h.GetAppSetting("DEFAULT_FOLDER");
                    // A missing folder only warns; the path stays stored and the method returns
                    // normally.
                    if (false == (Directory.Exists(defaultFolder)))
                    {
                        MessageBox.Show("Folder->" + defaultFolder + " Not Exist...", "Subtitle Synchronization");
                    }

                }
                catch (Exception exc)
                {
                    // The new exception carries only the original message text, prefixed with the
                    // method name.
                    throw new Exception("Fail readXML->"+exc.Message);
                }
                finally
                {
                    h = null;
                }
            
            }
        
        }
    }
}

/*
 * Moves library files between local disk and the server through ApplicationService. It lists the
 * server's file versions of a given type, builds ExpertisFile objects from local files, and
 * uploads lists of them. Exceptions from listing and uploading are shown in ExceptionViewer rather
 * than thrown to the caller.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.BE;

namespace Manager.Models
{
    public class LibrariesModel
    {
        public ObservableCollection<Business> RemoteServerLibraries(ExpertisFileType fileType)
        {
            // When the service call fails, the result stays null rather than becoming an empty
            // collection, so callers must check for null.
            ObservableCollection<Business> serverLibraries = null;
            try
            {
                serverLibraries = new ObservableCollection<Business>((new ApplicationService()).GetFileVersions(fileType));
            }
            catch (Exception ex)
            {
                ExceptionViewer.Show(ex, LocalisationProvider.GetLocalisedText(Properties.TextResources.Error));
            }

            return serverLibraries;
        }

        private void UploadFiles(List<ExpertisFile> files)
        {
            // A null list is skipped without calling the server.
            if (files != null)
            {
                ApplicationService application = new ApplicationService();
                application.UploadFiles(files);
            }
        }

        public void UpdateAndRecycle(List<ExpertisFile> localLibraries)
        {
            try
            {
                // A null localLibraries fails here inside the try block, so it is reported through
                // ExceptionViewer like a server error. The service receives a new list, not the
                // caller's list.
                List<ExpertisFile> expertisFiles = new List<ExpertisFile>(localLibraries.Count);

                foreach (var temp in localLibraries)
                {
                    expertisFiles.Add(temp);
                }

                UploadFiles(expertisFiles);
            }
            catch (Exception ex)
            {
                ExceptionViewer.Show(ex, LocalisationProvider.GetLocalisedMessage(Properties.TextResources.Error));
            }
        }

        public ExpertisFile GetExpertisFile(FileInfo fileInfo, ExpertisFileType fileType)
        {
            // A missing file yields null. Otherwise the whole file is read into memory, and its
            // timestamps are kept in UTC.
            if (fileInfo.Exists)
            {
                ExpertisFile expertisFile = new ExpertisFile();
                expertisFile.FileType = fileType;

                expertisFile.Name = fileInfo.Name;
                expertisFile.Content = Global.ReadBytesFromFile(fileInfo.FullName);
                expertisFile.CreationTimeUtc = fileInfo.CreationTimeUtc;
                expertisFile.LastWriteTimeUtc = fileInfo.LastWriteTimeUtc;

                return expertisFile;
            }

            return null;
        }
    }
}

/*
 * Sends an id and name once to a remote SOAP service on a background thread and keeps a local file
 * of ids already sent. RegisterUse starts a thread that runs RegisterUseInternal. Under a shared
 * lock, that method checks the file, calls the service and then appends the id, so within one
 * process the check and the record happen as a single step.
 */
using System;
using System.IO;
using System.Threading;
using System.Linq;
using System.ServiceModel;
using System.Collections.Generic;


namespace Lornezo.Business.SepaSrv
{
  public static class SepaServices
  {
    private class RegData
    {
      public string Id;
      public string Name;
    }

    /// <summary>
    /// A relative path, so the file resolves against the process's current directory.
    /// </summary>
    private static string FileName = "sepa.dat";
    private static readonly Object SyncObj = new Object();

		public static void RegisterUse(string id, string name)
		{
			// Null or empty ids are dropped without starting a thread.
			if (string.IsNullOrEmpty(id)) return;
			Thread thr = new Thread(new ParameterizedThreadStart(RegisterUseInternal));
			thr.Start(new RegData { Id = id, Name = name });
		}

		private static void RegisterUseInternal(object data)
		{		 
				try
				{
					RegData registerData = (RegData)data;
					lock (SyncObj)
					{ 
						if (!IsIdRegistered(registerData.Id))
						{
							var endpointAddress = new EndpointAddress("http://services.vendor.example/SepaServices/SepaService.svc");
							var client = ChannelFactory<ISepaService>.CreateChannel(new BasicHttpBinding(BasicHttpSecurityMode.None), endpointAddress);
							var useData = string.Format("{0}|{1}", registerData.Id, registerData.Name);
							client.RegisterUse(System.Text.UTF8Encoding.UTF8.GetBytes(useData));
							// The id is recorded only after the service call returns; if the call
							// throws, the empty catch skips this line, so a later call with the
							// same id tries again.
							RegisterInFile(registerData.Id);
						}
					}
				}
				catch
				{
				}
		}

		private static void RegisterInFile(string id)
		{
			List<string> registers = null;
			if (File.Exists(FileName))
			{
				registers = File.ReadAllLines(FileName).ToList();
			}
			else
			{
				registers = new List<string>();
			}

			// Ids are stored Base64-encoded, one per line; for example, "ab" becomes "YWI=".
			// IsIdRegistered encodes the same way before comparing.
			string newRegisterID = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(id));
			registers.Add(newRegisterID);
			// Rewrites the whole file with every earlier line plus the new one.
			File.WriteAllLines(FileName, registers.ToArray());
		}

		private static bool IsIdRegistered(string id)
		{
			if (!File.Exists(FileName)) return false;
			string registerID = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(id));
			return File.ReadAllLines(FileName).Any(s => s == registerID);
		}
  }

  [ServiceContract()]
  public interface ISepaService
  {
    [OperationContract()]
    void RegisterUse(byte[] useData);
  }
}

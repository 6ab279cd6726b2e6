// Stand-in for HttpNamespaceManager.Lib.AccessControl, the managed form of Windows security
// descriptors (SIDs, ACEs, ACLs) that a URL reservation carries. Plain data holders: the values set
// are kept; nothing is sent to Windows. Only the members the host calls.
using System;
using System.Collections.Generic;

namespace HttpNamespaceManager.Lib.AccessControl
{
    public enum WELL_KNOWN_SID_TYPE
    {
        WELL_KNOWN_SID_TYPE_NULL_SID = 0,
        WELL_KNOWN_SID_TYPE_WORLD_SID = 1,
        WELL_KNOWN_SID_TYPE_LOCAL_SID = 2,
        WELL_KNOWN_SID_TYPE_CREATOR_OWNER_SID = 3,
        WELL_KNOWN_SID_TYPE_CREATOR_GROUP_SID = 4,
        WELL_KNOWN_SID_TYPE_NETWORK_SID = 13,
        WELL_KNOWN_SID_TYPE_AUTHENTICATED_USER_SID = 17,
        WELL_KNOWN_SID_TYPE_LOCAL_SYSTEM_SID = 22,
        WELL_KNOWN_SID_TYPE_BUILTIN_ADMINISTRATORS_SID = 26,
        WELL_KNOWN_SID_TYPE_BUILTIN_USERS_SID = 27
    }

    [Flags]
    public enum AceRights : uint
    {
        GenericAll = 0x10000000,
        GenericExecute = 0x20000000,
        GenericWrite = 0x40000000,
        GenericRead = 0x80000000
    }

    /// <summary>An account or group, known by its SID string.</summary>
    public class SecurityIdentity
    {
        private static readonly Dictionary<WELL_KNOWN_SID_TYPE, string> wellKnownSids = new Dictionary<WELL_KNOWN_SID_TYPE, string>
        {
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_NULL_SID, "S-1-0-0" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_WORLD_SID, "S-1-1-0" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_LOCAL_SID, "S-1-2-0" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_CREATOR_OWNER_SID, "S-1-3-0" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_CREATOR_GROUP_SID, "S-1-3-1" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_NETWORK_SID, "S-1-5-2" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_AUTHENTICATED_USER_SID, "S-1-5-11" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_LOCAL_SYSTEM_SID, "S-1-5-18" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_BUILTIN_ADMINISTRATORS_SID, "S-1-5-32-544" },
            { WELL_KNOWN_SID_TYPE.WELL_KNOWN_SID_TYPE_BUILTIN_USERS_SID, "S-1-5-32-545" }
        };

        private readonly string sid;

        private SecurityIdentity(string sid)
        {
            this.sid = sid;
        }

        public string SID
        {
            get { return sid; }
        }

        public static SecurityIdentity SecurityIdentityFromWellKnownSid(WELL_KNOWN_SID_TYPE sidType)
        {
            string sid;
            // Only the ten types listed in wellKnownSids give a SID in this stub, and any other
            // value throws ArgumentException. The library instead asks Windows to build the SID
            // through CreateWellKnownSid, which covers every type Windows defines.
            if (!wellKnownSids.TryGetValue(sidType, out sid))
                throw new ArgumentException("Unknown well-known SID type: " + sidType, "sidType");
            return new SecurityIdentity(sid);
        }

        public override string ToString()
        {
            return sid;
        }
    }

    /// <summary>The rights one account is granted.</summary>
    public class AccessControlEntry
    {
        private readonly SecurityIdentity account;
        private AceRights rights;

        public AccessControlEntry(SecurityIdentity account)
        {
            this.account = account;
        }

        public SecurityIdentity AccountSID
        {
            get { return account; }
        }

        public AceRights Rights
        {
            get { return rights; }
        }

        public void Add(AceRights right)
        {
            rights |= right;
        }
    }

    public class AccessControlList : List<AccessControlEntry>
    {
    }

    public class SecurityDescriptor
    {
        public SecurityIdentity Group { get; set; }
        public AccessControlList DACL { get; set; }
    }
}
